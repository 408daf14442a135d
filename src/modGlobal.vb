' The session values that the menu program fills before it opens a screen, and the shared
' routines the screens call: getdataseq, HelpShow and ShowSourceDoc.
Public Module modGlobal
    Public sComponentPath As String = ""
    Public sStartupPath As String = ""
    Public sMenudesc As String = ""
    Public sCompName As String = ""
    Public scompnameprint As String = ""
    Public sUserId As String = ""
    Public sAccess As String = ""
    Public sBranCode As Integer
    Public dtbranches As DataTable
    Public mdatefm As Date
    Public mdateto As Date
    ' Days back from today that a report may start; 0 means no limit.
    Public sReportLimitDays As Integer
    ' Saved dates are written in this form and read back with CDate.
    Public sDtQuery As String = "yyyy-MM-dd"
    ' The date form shown to the user.
    Public sDTDefaultFMT As String = "dd/MMM/yyyy"
    ' The eight-digit form compared with convert(varchar(8), date, 112).
    Public sdtqueryiso As String = "yyyyMMdd"
    Public sbranlist As String = ""
    ' The ADO.NET provider's invariant name and its connection string.
    Public dsnCompType As String = ""
    Public dsnCompStr As String = ""

    ' Runs mQuery on the company database and returns its rows. Values in mParams are passed as
    ' the parameters @p0, @p1, ... in order.
    Public Function getdataseq(ByVal sDsnType As String, ByVal sDsnStr As String, ByVal mQuery As String, ByVal ParamArray mParams() As Object) As DataTable
        Dim factory As Common.DbProviderFactory = Common.DbProviderFactories.GetFactory(sDsnType)
        Dim dt As New DataTable
        Using conn As Common.DbConnection = factory.CreateConnection()
            conn.ConnectionString = sDsnStr
            conn.Open()
            Using cmd As Common.DbCommand = conn.CreateCommand()
                cmd.CommandText = mQuery
                For i As Integer = 0 To mParams.Length - 1
                    Dim prm As Common.DbParameter = cmd.CreateParameter()
                    prm.ParameterName = "@p" & i
                    prm.Value = mParams(i)
                    cmd.Parameters.Add(prm)
                Next
                Using rdr As Common.DbDataReader = cmd.ExecuteReader()
                    dt.Load(rdr)
                End Using
            End Using
        End Using
        Return dt
    End Function

    ' Opens the pick list named by sHelpName and returns the picked code, or sText when the list
    ' is closed without a pick.
    Public Function HelpShow(ByVal sHelpName As String, ByVal sFormName As String, ByVal sText As String, ByVal sColName As String, ByVal nBranCode As Integer, ByVal sExtra As String) As String
        Dim dt As DataTable = Nothing
        Select Case sHelpName
            Case "itemcode"
                dt = getdataseq(dsnCompType, dsnCompStr, "select itemcode,itemdesc from icitems order by itemcode")
            Case "acctcode"
                dt = getdataseq(dsnCompType, dsnCompStr, "select acctcode,acctdesc from glaccts where brancode=@p0 order by acctcode", nBranCode)
            Case "itembrand"
                dt = getdataseq(dsnCompType, dsnCompStr, "select brandcode,branddesc from icbrand order by brandcode")
            Case "pctrcode"
                dt = getdataseq(dsnCompType, dsnCompStr, "select pctrcode,pctrdesc from glpctr order by pctrcode")
            Case "projcode"
                dt = getdataseq(dsnCompType, dsnCompStr, "select projcode,projdesc from glproj order by projcode")
        End Select
        Using frm As New HelpList(sHelpName, dt, sText)
            If frm.ShowDialog() = DialogResult.OK Then
                Return frm.PickedCode
            End If
        End Using
        Return sText
    End Function

    ' Shows a voucher's lines, read-only.
    Public Sub ShowSourceDoc(ByVal brancode As Decimal, ByVal vochtype As String, ByVal vochno As String)
        Dim dtHead As DataTable
        Dim dtLines As DataTable
        Dim sCaption As String = vochtype & " " & vochno

        dtHead = getdataseq(dsnCompType, dsnCompStr, "select a.vochdate,a.corrcode,c.acctdesc from glmast a left join glaccts c on c.brancode=a.brancode and c.acctcode=a.corrcode where a.brancode=@p0 and a.vochtype=@p1 and a.vochno=@p2", brancode, vochtype, vochno)
        If dtHead.Rows.Count > 0 Then
            sCaption &= " of " & Format(dtHead.Rows(0)("vochdate"), sDTDefaultFMT) & " - " & dtHead.Rows(0)("corrcode") & " " & dtHead.Rows(0)("acctdesc")
        End If

        dtLines = getdataseq(dsnCompType, dsnCompStr, "select b.TranNo,b.LocaCode,b.ItemCode,d.ItemDesc,b.Qty,b.Rate,b.Amount,b.DiscAmnt,b.StaxAmnt,b.NetAmnt from ictran b left join icitems d on d.itemcode=b.itemcode where b.brancode=@p0 and b.vochtype=@p1 and b.vochno=@p2 order by b.tranno", brancode, vochtype, vochno)
        Using frm As New HelpList(sCaption, dtLines, "")
            frm.ShowDialog()
        End Using
    End Sub
End Module
