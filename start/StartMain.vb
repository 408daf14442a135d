' Does the menu program's part: fills the session from App.config and opens the purchase register.
Module StartMain
    Sub Main()
        Dim cfg = ConfigurationManager.AppSettings
        sCompName = cfg("CompName")
        scompnameprint = cfg("CompNamePrint")
        sUserId = cfg("UserId")
        sAccess = cfg("Access")
        ' CInt throws when BranCode or ReportLimitDays is missing or not a number, so startup
        ' stops there.
        sBranCode = CInt(cfg("BranCode"))
        sMenudesc = cfg("MenuDesc")
        sReportLimitDays = CInt(cfg("ReportLimitDays"))
        dsnCompType = cfg("dsnCompType")
        dsnCompStr = cfg("dsnCompStr")

        sComponentPath = IO.Path.GetDirectoryName(GetType(POViewTran).Assembly.Location)
        sStartupPath = Application.StartupPath
        ' The parameters folder must exist because the register saves its dates there, as the
        ' tests show.
        IO.Directory.CreateDirectory(sStartupPath + "\parameters")

        dtbranches = getdataseq(dsnCompType, dsnCompStr, "select brancode,brandesc from glbran order by brancode")
        ' The default period runs from the first of this month to today.
        mdatefm = New Date(Today.Year, Today.Month, 1)
        mdateto = Today

        Application.Run(New POViewTran)
    End Sub
End Module
