' A small company database made from db/schema.sql, and helpers to open the register on it
' and to answer the modal windows it opens.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestDb
    ''' <summary>
    ''' All tests share this folder and the module's session globals, which is why the assembly
    ''' attribute above makes them run one at a time.
    ''' </summary>
    Friend ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "poviewtran-tests")

    ''' <summary>
    ''' Runs once before the module is first used. It wipes the folder and then builds company.db
    ''' from schema.sql plus the sample rows that the tests count on.
    ''' </summary>
    Sub New()
        If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
        IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "parameters"))
        ' SqlServerStandIn must be registered as a provider invariant name, or GetFactory throws.
        Using conn = Common.DbProviderFactories.GetFactory("SqlServerStandIn").CreateConnection()
            conn.ConnectionString = "Data Source=" & IO.Path.Combine(Folder, "company.db")
            conn.Open()
            Using cmd = conn.CreateCommand()
                ' With branch 1 in March, vouchers 1 and 2 give tqty 10+4-2=12 and tamount
                ' 55+10-10=55. The PRT line, the only one with -1 in its last column, counts
                ' negative. Voucher 4 is the only one with 1 in glmast's eighth column, and no
                ' test ever lists it.
                cmd.CommandText = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")) &
                    "insert into glbran values (1,'Main'),(12,'East');
                    insert into glaccts values (1,'S001','Acme Supplies'),(1,'S003','North Mills'),(12,'S002','East Traders');
                    insert into icitems values ('I001','Bolts','BOX'),('I002','Nuts','BOX');
                    insert into icloca values (1,'L1','Main Store'),(12,'L1','East Store');
                    insert into glmast values (1,'PUR',1,'2026-03-02 00:00:00','S001','INV-100',7,0,'P1'),
                      (1,'PRT',2,'2026-03-05 00:00:00','S001','RET-1',null,null,'P2'),
                      (12,'PUR',3,'2026-03-06 00:00:00','S002','INV-200',null,0,null),
                      (1,'PUR',4,'2026-03-07 00:00:00','S001','INV-300',null,1,null),
                      (1,'POR',5,'2026-04-10 00:00:00','S003','PO-9',null,0,null);
                    insert into ictran values (1,'PUR',1,1,'L1','I001',10,5,50,0,0,10,5,55,1),
                      (1,'PUR',1,2,'L1','I002',4,2.5,10,0,0,0,0,10,1),
                      (1,'PRT',2,1,'L1','I001',2,5,10,0,0,0,0,10,-1),
                      (12,'PUR',3,1,'L1','I002',1,100,100,0,0,0,0,100,1),
                      (1,'PUR',4,1,'L1','I001',99,1,99,0,0,0,0,99,1),
                      (1,'POR',5,1,'L1','I001',3,10,30,0,0,0,0,30,1);"
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' Fills the session as the start does and shows the register for March 2026.
    Function OpenForm(Optional ByVal access As String = "1111111") As POViewTran
        sCompName = "Test Co" : scompnameprint = "TEST CO PRINT" : sUserId = "tester" : sMenudesc = "Purchase Register"
        ' A limit of 0 lifts the date check. Access defaults to all ones, and a test passing
        ' 1110111 finds cmdPrnt hidden.
        sAccess = access : sBranCode = 1 : sReportLimitDays = 0
        dsnCompType = "SqlServerStandIn" : dsnCompStr = "Data Source=" & IO.Path.Combine(Folder, "company.db")
        sStartupPath = Folder
        mdatefm = #3/1/2026# : mdateto = #3/31/2026#
        sComponentPath = IO.Path.GetDirectoryName(GetType(POViewTran).Assembly.Location)
        dtbranches = getdataseq(dsnCompType, dsnCompStr, "select brancode,brandesc from glbran order by brancode")
        Dim f As New POViewTran
        ' Show runs the form's Load, which reads the globals set above.
        f.Show()
        ' These are set after Show so that they override any dates the Load read from the
        ' parameters folder.
        f.datefm.Value = #3/1/2026#
        f.dateto.Value = #3/31/2026#
        Return f
    End Function

    ' Runs act; the first modal window it opens goes to onOpen and is then closed if still open.
    Function WithDialog(ByVal act As Action, Optional ByVal onOpen As Action(Of Form) = Nothing) As Form
        Dim dlg As Form = Nothing
        ' A Windows Forms timer ticks on the UI thread. That thread keeps pumping messages while
        ' act blocks in ShowDialog, so the dialog can be handled from here.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each o As Form In Application.OpenForms
                                   ' Only modal forms count, so the register itself, which is
                                   ' shown modeless, is passed over.
                                   If o.Modal Then
                                       t.Stop()
                                       dlg = o
                                       If onOpen IsNot Nothing Then onOpen(o)
                                       ' If onOpen already set a DialogResult, the window closes
                                       ' itself and is left alone here.
                                       If o.DialogResult = DialogResult.None Then o.Close()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            ' Stopping in Finally keeps a leftover timer from closing a later dialog when act
            ' opens none or throws.
            t.Stop()
        End Try
        ' This is Nothing when act opened no modal window.
        Return dlg
    End Function

    ' Hands a key to a control as a key press reaches it.
    Function Press(ByVal c As Control, ByVal key As Keys) As Boolean
        ' &H100 is WM_KEYDOWN. PreProcessMessage runs ProcessCmdKey and dialog-key handling, and
        ' its result tells whether the key was consumed.
        Dim msg = Message.Create(c.Handle, &H100, New IntPtr(key), IntPtr.Zero)
        Return c.PreProcessMessage(msg)
    End Function

    Function Vouchers(ByVal f As POViewTran) As String
        ' Gives the vochno of every grid row in order, so the detail view repeats a voucher once
        ' per line, as in 1,1,2.
        Return String.Join(",", f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("vochno").Value.ToString))
    End Function

    Function Show(ByVal f As POViewTran) As String
        f.cmdShowReport.PerformClick()
        Return Vouchers(f)
    End Function
End Module
