''' <summary>
''' A Windows form for choosing a date range, branches, voucher types and optional item, account,
''' reference, project and profit-centre filters, which then queries voucher headers joined to their
''' inventory lines and shows the rows in a grid. Load restores the date pickers from saved text
''' files and fills the branch and voucher-type lists. The show-report click saves the dates back,
''' builds either a line-level query or a per-voucher summed query, binds the result to the grid and
''' computes quantity and net-amount totals. Print and export both turn the grid's visible columns
''' and those totals into one HTML table, which is either shown in a browser dialog or written to a
''' file. Double-clicking a row passes its branch, voucher type and number to ShowSourceDoc.
''' </summary>
Public Class POViewTran
    Dim ActiInit As Integer = 0
    Dim misErrors As VariantType

    Dim mQuery As String
    Dim mErrMessage As String

    ''' <summary>
    ''' Permission flags filled from sAccess at load; of these, only AlowPrnt is applied to a
    ''' control on this form.
    ''' </summary>
    Dim AlowAdd As Boolean
    Dim AlowEdt As Boolean
    Dim AlowDel As Boolean
    Dim AlowPrnt As Boolean

    ''' <summary>
    ''' Holds the result of the last query. The grid binds to its DefaultView and the totals are
    ''' computed from it, so each show-report replaces it.
    ''' </summary>
    Dim dtTable As DataTable
    Dim AlowExport As Boolean
    Dim AlowEmail As Boolean


    ''' <summary>
    ''' Makes Enter behave like Tab in text boxes, combo boxes and date pickers by sending a Tab
    ''' keystroke and reporting the key as handled. Enter on any other control, and every other key,
    ''' goes to the base handling. The check uses the exact runtime type name, so a control whose
    ''' class derives from TextBox under another name is not treated this way.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' The key comes from WParam, which carries the virtual key code without modifier bits, so
        ' Shift+Enter also matches Keys.Enter here.
        Dim KeyCode As Keys = CType(msg.WParam.ToInt32(), Keys)
        Select Case (KeyCode)
            Case Keys.Enter
                Dim st = Me.ActiveControl.GetType().Name.ToUpper()
                If st = "TextBox".ToUpper() Then
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf st = "ComboBox".ToUpper() Then
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf st = "DateTimePicker".ToUpper() Then
                    SendKeys.Send("{tab}")
                    Return True
                Else
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function


    Private Sub POViewTran_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ReleaseDate As String = ""
        Dim Reldate As Object
        Dim fullName As String
        Dim singleName As String

        ' The assembly name plus ".dll" is looked up in sComponentPath, and its file version goes
        ' into the title. If the file is missing, the title ends in "Rel. " with nothing after it.
        fullName = Me.GetType().Assembly.GetName().Name
        singleName = fullName + ".dll"

        If IO.File.Exists(sComponentPath + "\" + singleName) Then
            Reldate = FileVersionInfo.GetVersionInfo(sComponentPath + "\" + singleName)
            ReleaseDate = Reldate.FileVersion.ToString
        End If

        Me.Text = sMenudesc + " @ " + sCompName + " (" + sUserId + ") Rel. " + ReleaseDate

        ' Each right is one character of sAccess, where "1" means allowed: positions 1 to 4 are
        ' add, edit, delete and print, 6 is export and 7 is email, and position 5 is not read. Mid
        ' past the end of the string returns an empty string, so a short sAccess leaves the flag
        ' False.
        AlowAdd = Mid(sAccess, 1, 1) = "1"
        AlowEdt = Mid(sAccess, 2, 1) = "1"
        AlowDel = Mid(sAccess, 3, 1) = "1"
        AlowPrnt = Mid(sAccess, 4, 1) = "1"
        AlowExport = Mid(sAccess, 6, 1) = "1"
        AlowEmail = Mid(sAccess, 7, 1) = "1"

        ' The Print button shows only with the print right but starts enabled. Later lookups and
        ' each query result switch Enabled.
        cmdPrnt.Visible = AlowPrnt
        cmdPrnt.Enabled = True

        ' Restores the dates saved by the last show-report. A missing or unparsable file leaves
        ' mdatefm or mdateto unchanged, because errors are ignored until On Error GoTo 0.
        On Error Resume Next

        If IO.File.Exists(sStartupPath + "\parameters\datefm.txt") Then
            mdatefm = CDate(IO.File.ReadAllText(sStartupPath + "\parameters\datefm.txt"))
        End If
        If IO.File.Exists(sStartupPath + "\parameters\dateto.txt") Then
            mdateto = CDate(IO.File.ReadAllText(sStartupPath + "\parameters\dateto.txt"))
        End If
        On Error GoTo 0

        datefm.Value = mdatefm
        dateto.Value = mdateto

        Dim ibrow As Integer
        BranchList.Enabled = True
        BranchList.Items.Clear()
        ' Adds one item per dtbranches row as "code - description", so each item index equals its
        ' row index and SetItemCheckState(ibrow) can check the current branch. The leading code is
        ' what Val reads back when the branch filter is built.
        For ibrow = 0 To dtbranches.Rows.Count - 1
            BranchList.Items.Add(dtbranches.Rows(ibrow)("brancode") & " - " & dtbranches.Rows(ibrow)("brandesc"))
            If dtbranches.Rows(ibrow)("brancode") = sBranCode Then
                BranchList.SetItemCheckState(ibrow, CheckState.Checked)
            End If
        Next

        ' Each entry begins with its three-letter voucher type, and cmdShowReport_Click keeps only
        ' the first three characters. Any new entry must keep that prefix.
        vochtypelist.Enabled = True
        vochtypelist.Items.Clear()
        vochtypelist.Items.Add("IMP - Import")
        vochtypelist.Items.Add("POR - Purchase Orders")
        vochtypelist.Items.Add("PUR - Purchases")
        vochtypelist.Items.Add("PRT - Purchase Returns")

        vochtypelist.Visible = True
        vochtypeAll.Visible = True
        vochtypeNone.Visible = True

        txtpctrcode.Visible = True
        pctrcode.Visible = True
        h_pctrcode.Visible = True

        txtprojcode.Visible = True
        projcode.Visible = True
        h_projcode.Visible = True
    End Sub

    ''' <summary>
    ''' The button and F2 in the box (next handler) run the same lookup; whatever HelpShow returns
    ''' replaces the field text.
    ''' </summary>
    Private Sub h_itemcode_Click(sender As Object, e As EventArgs) Handles h_itemcode.Click
        itemcode.Text = HelpShow("itemcode", Me.Name, itemcode.Text, "itemcode", sBranCode, "")
        itemcode.Focus()
    End Sub

    Private Sub itemcode_KeyDown(sender As Object, e As KeyEventArgs) Handles itemcode.KeyDown
        If e.KeyCode = Keys.F2 Then
            itemcode.Text = HelpShow("itemcode", Me.Name, itemcode.Text, "itemcode", sBranCode, "")
            itemcode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The account, profit-centre and project lookup buttons also disable Print.
    ''' cmdShowReport_Click enables it again when the new result has rows.
    ''' </summary>
    Private Sub h_corrcode_Click(sender As Object, e As EventArgs) Handles h_corrcode.Click
        cmdPrnt.Enabled = False
        corrcode.Text = HelpShow("acctcode", Me.Name, corrcode.Text, "acctcode", sBranCode, "")
        corrcode.Focus()
    End Sub

    Private Sub corrcode_KeyDown(sender As Object, e As KeyEventArgs) Handles corrcode.KeyDown
        If e.KeyCode = Keys.F2 Then
            corrcode.Text = HelpShow("acctcode", Me.Name, corrcode.Text, "acctcode", sBranCode, "")
            corrcode.Focus()
        End If
    End Sub

    Private Sub h_brandcode_Click(sender As Object, e As EventArgs) Handles h_brandcode.Click
        brandcode.Text = HelpShow("itembrand", Me.Name, brandcode.Text, "brandcode", sBranCode, "")
        brandcode.Focus()
    End Sub

    Private Sub brandcode_KeyDown(sender As Object, e As KeyEventArgs) Handles brandcode.KeyDown
        If e.KeyCode = Keys.F2 Then
            brandcode.Text = HelpShow("itembrand", Me.Name, brandcode.Text, "brandcode", sBranCode, "")
            brandcode.Focus()
        End If
    End Sub

    Private Sub h_pctrcode_Click(sender As Object, e As EventArgs) Handles h_pctrcode.Click
        cmdPrnt.Enabled = False
        ' The profit-centre and project lookups pass "acctcode" as the fourth argument, as the
        ' account lookup does.
        pctrcode.Text = HelpShow("pctrcode", Me.Name, pctrcode.Text, "acctcode", sBranCode, "")
        pctrcode.Focus()
    End Sub

    Private Sub h_projcode_Click(sender As Object, e As EventArgs) Handles h_projcode.Click
        cmdPrnt.Enabled = False
        projcode.Text = HelpShow("projcode", Me.Name, projcode.Text, "acctcode", sBranCode, "")
        projcode.Focus()
    End Sub


    ''' <summary>
    ''' Checks every branch. ClearSelected only removes the highlight and leaves check states alone.
    ''' </summary>
    Private Sub BranAll_Click(sender As Object, e As EventArgs) Handles BranAll.Click
        BranchList.ClearSelected()
        Dim i As Integer
        For i = 0 To BranchList.Items.Count - 1
            BranchList.SetItemCheckState(i, CheckState.Checked)
        Next
    End Sub

    Private Sub vochtypeAll_Click(sender As Object, e As EventArgs) Handles vochtypeAll.Click
        vochtypelist.ClearSelected()
        Dim i As Integer
        For i = 0 To vochtypelist.Items.Count - 1
            vochtypelist.SetItemCheckState(i, CheckState.Checked)
        Next
    End Sub

    ''' <summary>
    ''' With no voucher type checked, the query falls back to a fixed list of six codes, which
    ''' includes GRN and IOR even though they are not offered in this list.
    ''' </summary>
    Private Sub vochtypeNone_Click(sender As Object, e As EventArgs) Handles vochtypeNone.Click
        vochtypelist.ClearSelected()
        Dim i As Integer
        For i = 0 To vochtypelist.Items.Count - 1
            vochtypelist.SetItemCheckState(i, CheckState.Unchecked)
        Next
    End Sub

    ''' <summary>
    ''' Resets the branch list so that only the branch matching sBranCode stays checked.
    ''' </summary>
    Private Sub BranDefault_Click(sender As Object, e As EventArgs) Handles BranDefault.Click
        BranchList.ClearSelected()
        Dim i As Integer
        For i = 0 To BranchList.Items.Count - 1
            BranchList.SelectedItem = i
            ' The number at the start of the item text is compared with sBranCode, the same
            ' rule used when the branch list is built for the query.
            If Val(BranchList.Items(i).ToString) = sBranCode Then
                BranchList.SetItemCheckState(i, CheckState.Checked)
            Else
                BranchList.SetItemCheckState(i, CheckState.Unchecked)
            End If
        Next
    End Sub

    Private Sub cmdShowReport_Click(sender As Object, e As EventArgs) Handles cmdShowReport.Click
        ' Copies the picker values to the shared mdatefm and mdateto, then writes them in sDtQuery
        ' format so the next Load restores them. Write failures are ignored.
        mdatefm = datefm.Value
        mdateto = dateto.Value

        On Error Resume Next
        IO.File.WriteAllText(sStartupPath + "\parameters\datefm.txt", Format(mdatefm, sDtQuery))
        IO.File.WriteAllText(sStartupPath + "\parameters\dateto.txt", Format(mdateto, sDtQuery))
        On Error GoTo 0

        Dim i As Integer

        ' A limit of zero turns the check off. The day count is inclusive: with a limit of 90 and
        ' a from date 100 days ago, i becomes 101, which is over 90. The from date then moves to
        ' 90 days before now, the to date to 30 days after that, a message is shown, the pickers
        ' are updated and no query runs.
        If sReportLimitDays <> 0 Then
            i = DateDiff(DateInterval.Day, mdatefm, Now)
            i += 1
            If i > sReportLimitDays Then
                mdatefm = Now.AddDays(sReportLimitDays * -1)
                mdateto = mdatefm.AddDays(30)

                MsgBox("Please dont use date beyond { " + Format(mdatefm, sDTDefaultFMT) + " } ")

                datefm.Value = mdatefm
                dateto.Value = mdateto

                Exit Sub
            End If
        End If

        ' sbranlist is shared state rebuilt on every run. If no branch is checked it stays empty
        ' and no branch filter is added, so all branches are returned.
        sbranlist = ""
        For Each itmChecked In BranchList.CheckedItems
            If Len(Trim(sbranlist)) <> 0 Then sbranlist &= ","
            ' The branch code at the start of each checked item goes into the list, unquoted. For
            ' example, "1 - Main" and "12 - East" give "1,12".
            sbranlist &= Val(itmChecked.ToString)
        Next

        ' Each checked type becomes a quoted three-letter code; for example, the POR and PRT
        ' entries give 'POR','PRT'.
        Dim vochstr As String = ""
        For Each ichecked In vochtypelist.CheckedItems
            If Len(Trim(vochstr)) <> 0 Then vochstr &= ","
            vochstr &= "'" & Microsoft.VisualBasic.Strings.Left(UCase(ichecked.ToString), 3) & "'"
        Next

        misErrors = Nothing
        If misErrors > 0 Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        ' Detail mode returns one row per ictran line, with item and location. Summary mode groups
        ' to one row per voucher with summed values. In both, quantities and amounts are
        ' multiplied by drcrsign, and both share the same joins and filters, so a filter change
        ' has to be made in both branches.
        If btnDetail.Checked Then
            mQuery = "select a.BranCode,a.VochDate,a.VochType,a.VochNo,a.corrcode as PrtyCode,c.acctdesc as PrtyName,a.RefNo,"

            mQuery = mQuery & "b.TranNo,b.LocaCode,e.LocaDesc,"
            mQuery = mQuery & "b.ItemCode,d.ItemDesc,d.PkngUnit,b.qty*b.drcrsign as Qty,b.Rate,b.amount*b.drcrsign as Amount,"
            mQuery = mQuery & "b.DiscPct,b.discamnt*b.drcrsign as DiscAmnt,"
            mQuery = mQuery & "b.StaxPct,b.staxamnt*b.drcrsign as StaxAmnt,"
            mQuery = mQuery & "b.NetAmnt*b.drcrsign as NetAmnt "
            ' The inner join keeps only headers that have lines. The left joins keep a line even
            ' when its account, item or location row is missing, in which case the name columns
            ' are null.
            mQuery = mQuery & "from ((((glmast a "
            mQuery = mQuery & "inner join ictran b on b.brancode=a.brancode and b.vochtype=a.vochtype and b.vochno=a.vochno) "
            mQuery = mQuery & "left join glaccts c on c.brancode=a.brancode and c.acctcode=a.corrcode) "
            mQuery = mQuery & "left join icitems d on d.itemcode=b.itemcode) "
            mQuery = mQuery & "left join icloca e on e.brancode=a.brancode and e.locacode=b.locacode) "

            ' Keeps vouchers whose cancel flag is null, zero or negative.
            mQuery = mQuery & "where (a.iscancel is null or a.iscancel<=0) "

            ' Style 112 turns vochdate into yyyymmdd text, so the time of day drops out and both
            ' ends of the range are inclusive. The string comparison only orders correctly if
            ' sdtqueryiso formats the bounds the same way.
            mQuery = mQuery & "and convert(varchar(8),a.vochdate,112) between '" & Format(mdatefm, sdtqueryiso) & "' and '" & Format(mdateto, sdtqueryiso) & "' "

            If Len(Trim(sbranlist)) > 0 Then
                ' Branch codes go in unquoted, as numbers.
                mQuery = mQuery & "and b.brancode in(" & sbranlist & ") "
            End If

            If Len(Trim(vochstr)) > 0 Then
                mQuery = mQuery & "and b.vochtype in(" & vochstr & ") "
            Else
                mQuery = mQuery & "and b.vochtype in('IMP','POR','PUR','PRT','GRN','IOR') "
            End If

            ' A non-zero Len counts as True here. The item code is compared untrimmed, while the
            ' account and reference filters are trimmed. Single quotes are doubled so they stay
            ' inside the SQL literal.
            If Len(Trim(itemcode.Text)) Then
                mQuery = mQuery & "and b.itemcode='" & Replace(itemcode.Text, "'", "''") & "'  "
            End If

            If Len(Trim(corrcode.Text)) <> 0 Then
                mQuery = mQuery & "and a.corrcode='" & Replace(Trim(corrcode.Text), "'", "''") & "' "
            End If
            If Len(Trim(refno.Text)) <> 0 Then
                ' The reference filter is a substring match, not an equality.
                mQuery = mQuery & "and a.refno like '%" & Replace(Trim(refno.Text), "'", "''") & "%' "
            End If

            ' Val reads only the leading number, so "12A" filters on project 12. A null projcode
            ' counts as 0, and a value of 0 or less adds no filter.
            If Val(projcode.Text) > 0 Then
                mQuery = mQuery & "and isnull(a.projcode,0)=" & Val(projcode.Text) & " "
            End If

            If Len(Trim(pctrcode.Text)) <> 0 Then
                ' The profit centre is sent as parameter @p0, not spliced into the text. Its value
                ' is the last argument of the getdataseq call below.
                mQuery = mQuery & "and a.pctrcode=@p0 "
            End If

            mQuery = mQuery & "order by a.brancode,a.vochdate,a.vochtype,a.vochno,a.corrcode,b.tranno "
        Else
            mQuery = "select a.BranCode,a.VochDate,a.VochType,a.VochNo,a.corrcode as PrtyCode,c.acctdesc as PrtyName,a.RefNo,"
            mQuery = mQuery & "sum(b.qty*b.drcrsign) as Qty,"
            mQuery = mQuery & "sum(b.amount*b.drcrsign) as Amount,"
            mQuery = mQuery & "sum(b.discamnt*b.drcrsign) as DiscAmnt,"
            mQuery = mQuery & "sum(b.staxamnt*b.drcrsign) as StaxAmnt,"
            mQuery = mQuery & "sum(b.NetAmnt*b.drcrsign) as NetAmnt "
            mQuery = mQuery & "from ((((glmast a "
            mQuery = mQuery & "inner join ictran b on b.brancode=a.brancode and b.vochtype=a.vochtype and b.vochno=a.vochno) "
            mQuery = mQuery & "left join glaccts c on c.brancode=a.brancode and c.acctcode=a.corrcode) "
            mQuery = mQuery & "left join icitems d on d.itemcode=b.itemcode) "
            mQuery = mQuery & "left join icloca e on e.brancode=a.brancode and e.locacode=b.locacode) "

            mQuery = mQuery & "where (a.iscancel is null or a.iscancel<=0) "

            mQuery = mQuery & "and convert(varchar(8),a.vochdate,112) between '" & Format(mdatefm, sdtqueryiso) & "' and '" & Format(mdateto, sdtqueryiso) & "' "

            If Len(Trim(sbranlist)) > 0 Then
                mQuery = mQuery & "and b.brancode in(" & sbranlist & ") "
            End If

            If Len(Trim(vochstr)) > 0 Then
                mQuery = mQuery & "and b.vochtype in(" & vochstr & ") "
            Else
                mQuery = mQuery & "and b.vochtype in('IMP','POR','PUR','PRT','GRN','IOR') "
            End If

            If Len(Trim(itemcode.Text)) Then
                mQuery = mQuery & "and b.itemcode='" & Replace(itemcode.Text, "'", "''") & "'  "
            End If

            If Len(Trim(corrcode.Text)) <> 0 Then
                mQuery = mQuery & "and a.corrcode='" & Replace(Trim(corrcode.Text), "'", "''") & "' "
            End If
            If Len(Trim(refno.Text)) <> 0 Then
                mQuery = mQuery & "and a.refno like '%" & Replace(Trim(refno.Text), "'", "''") & "%' "
            End If

            If Val(projcode.Text) > 0 Then
                mQuery = mQuery & "and isnull(a.projcode,0)=" & Val(projcode.Text) & " "
            End If

            If Len(Trim(pctrcode.Text)) <> 0 Then
                mQuery = mQuery & "and a.pctrcode=@p0 "
            End If

            ' c.acctdesc is in the GROUP BY because it is selected without an aggregate.
            mQuery = mQuery & "group by a.brancode,a.vochtype,a.vochno,a.vochdate,a.refno,a.corrcode,c.acctdesc "
            mQuery = mQuery & "order by a.brancode,a.vochdate,a.vochtype,a.vochno,a.corrcode "
        End If

        ' Runs the finished query, passing the trimmed profit-centre text for @p0 on every run,
        ' whether or not the query refers to it.
        dtTable = getdataseq(dsnCompType, dsnCompStr, mQuery, Trim(pctrcode.Text))

        On Error Resume Next
        ' Drops the previous columns before rebinding, since detail and summary results have
        ' different columns. Errors here are ignored.
        DataGridView1.Columns.Clear()
        DataGridView1.Rows.Clear()
        On Error GoTo 0

        DataGridView1.DataSource = dtTable.DefaultView
        With DataGridView1
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .ColumnHeadersVisible = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .MultiSelect = True
        End With

        Cursor = Cursors.Default
        On Error Resume Next
        ' Both totals come from the grid's table, and the amount box shows the sum of NetAmnt, not
        ' Amount. With no rows the sum is DBNull, which clears the boxes.
        tqty.Text = dtTable.Compute("sum(qty)", "").ToString
        tamount.Text = dtTable.Compute("sum(netamnt)", "").ToString
        On Error GoTo 0

        ' AllowUserToAddRows is False, so RowCount counts only data rows, and Print is enabled
        ' only when the query returned something.
        If DataGridView1.RowCount > 0 Then
            cmdPrnt.Enabled = True
        Else
            cmdPrnt.Enabled = False
        End If

    End Sub

    Private Sub cmdPrvw_Click(sender As Object, e As EventArgs)
        ' cmdPrvw_Click passes 1 and cmdPrnt_Click passes 2, and RefrPrnt treats both the same
        ' way.
        RefrPrnt(1)
    End Sub

    Private Sub cmdPrnt_Click(sender As Object, e As EventArgs) Handles cmdPrnt.Click
        RefrPrnt(2)
    End Sub

    ''' <summary>
    ''' Builds the HTML from the grid and shows it in a modal ShowHTMLRpt browser window. Any
    ''' destout other than 1 or 2 does nothing after the empty-grid check.
    ''' </summary>
    Private Sub RefrPrnt(ByVal destout As Integer)
        Dim showreports As ShowHTMLRpt
        Dim html As String
        misErrors = Nothing
        If misErrors > 0 Then
            Exit Sub
        End If
        ' The check is made against the grid's rows, which are also what ConvertToHtmlFile reads.
        If DataGridView1.Rows.Count <= 0 Then
            Cursor = Cursors.Default
            MsgBox("Data not exist for selected criteria")
            Exit Sub
        End If

        If destout = 1 Or destout = 2 Then
            Cursor = Cursors.Default
            html = ConvertToHtmlFile()

            Cursor = Cursors.Default
            showreports = New ShowHTMLRpt
            With showreports
                .WebBrowser1.DocumentText = html
                .ShowDialog()
            End With
        End If
    End Sub

    Private Sub POViewTran_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim irow As Integer = e.RowIndex
        ' A header-row click gives a RowIndex of -1 and is ignored.
        If irow <= -1 Then
            Exit Sub
        End If
        Dim br_code As Decimal = 0.0
        Dim vochtype As String
        Dim vochno As String

        ' Cells are read by column name, so a missing column or a null value is skipped by the
        ' error handler.
        On Error Resume Next
        With DataGridView1
            ' Val turns the branch cell into a number for ShowSourceDoc.
            br_code = Val(.Rows(e.RowIndex).Cells("brancode").Value)
            vochtype = .Rows(e.RowIndex).Cells("vochtype").Value
            vochno = .Rows(e.RowIndex).Cells("vochno").Value

            Call ShowSourceDoc(br_code, vochtype, vochno)
        End With
    End Sub

    Private Sub ExportToExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        If DataGridView1.Rows.Count <= 0 Then
            MsgBox("No Data Exist to Export!")
            Exit Sub
        End If

        ' The file written is HTML text, even though it is saved under an .xls name.
        Dim sfd As New SaveFileDialog
        sfd.Filter = "Excel files (*.xls)|*.xls"
        If sfd.ShowDialog() = DialogResult.OK Then
            IO.File.WriteAllText(sfd.FileName, ConvertToHtmlFile())
        End If
    End Sub

    Private Sub ExitToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem2.Click
        Me.Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub cmdXLS_Click(sender As Object, e As EventArgs)
        If DataGridView1.Rows.Count <= 0 Then
            MsgBox("No Data Exist to Export!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Renders the grid, as currently bound, into one HTML page. The page has the company name, a
    ''' title, the period taken from the date pickers, one column per visible grid column and a
    ''' final totals row.
    ''' </summary>
    Private Function ConvertToHtmlFile() As String
        Dim sb As New System.Text.StringBuilder

        sb.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")

        sb.Append("<head>")
        sb.Append("<title>")
        sb.Append("</title>")
        sb.Append("<style>")
        sb.Append("p.ex1 {")
        sb.Append("padding-bottom: 25px;")
        sb.Append("}")

        sb.Append("</style>")
        sb.Append("</head>")

        sb.Append("<body>")
        sb.Append("<br />")
        sb.Append("<center><h1>" & scompnameprint & "</center></h1>")

        sb.Append("<center><h3>Purchase Register</center></h3>")
        sb.Append("<center><h3>" +
                  "For the Period : " + Format(datefm.Value, sDTDefaultFMT) + " - " + Format(dateto.Value, sDTDefaultFMT) + "</center></h3>")
        sb.Append("<br />")

        Dim strcols As String = ""
        strcols = "ROWID,BRANCODE,VOCHTYPE,VOCHNO,VOCHDATE,PRTYNAME,REFERENCE,TRANNO,ITEMCODE,ITEMDESC,BRANDDESC,"
        strcols = strcols & "QTY,RATE,AMOUNT,DISCPCT,DISCAMNT,STAXPCT,STAXAMNT,NETAMNT"
        Dim strcolsDT As String = ""
        strcolsDT = "ROWID,TRANNO,QTY,RATE,AMOUNT,DISCPCT,DISCAMNT,STAXPCT,STAXAMNT,NETAMNT"

        sb.Append("<p class='ex1'>")
        sb.Append("<table width='100%' align='center' border='1px' cellpadding='5' cellspacing='0' ")
        sb.Append("style='border: solid 1px blue; font-size: x-small;'>")
        sb.Append("<tr align='center' valign='top'>")

        ' Writes header cells only for visible columns, using each header text unencoded.
        For ihead As Integer = 0 To DataGridView1.Columns.Count - 1
            If DataGridView1.Columns(ihead).Visible Then
                sb.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                sb.Append(DataGridView1.Columns(ihead).HeaderText)
                sb.Append("</td>")
            End If
        Next
        sb.Append("</tr>")

        ' Each cell takes one of three paths. A column whose name contains DATE is centred and
        ' formatted as dd-MM-yyyy. A right-aligned column is written raw. Anything else is
        ' HTML-encoded and left-aligned. Null or blank values become a non-breaking space.
        For idx As Integer = 0 To DataGridView1.Rows.Count - 1
            sb.Append("<tr align='left' valign='top'>")
            For icol As Integer = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(icol).Visible Then
                    ' The match is on the column name, so VochDate takes this path.
                    If DataGridView1.Columns(icol).Name.ToUpper.Contains("DATE") Then
                        sb.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(idx).Cells(icol).Value) Then
                            sb.Append("&nbsp")
                        ElseIf Len(Trim(DataGridView1.Rows(idx).Cells(icol).Value)) <= 0 Then
                            sb.Append("&nbsp")
                        Else
                            sb.Append(Format(DataGridView1.Rows(idx).Cells(icol).Value, "dd-MM-yyyy"))
                        End If
                        sb.Append("</td>")
                    ElseIf DataGridView1.Columns(icol).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight Then
                        sb.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(idx).Cells(icol).Value) Then
                            sb.Append("&nbsp")
                        ElseIf Len(Trim(DataGridView1.Rows(idx).Cells(icol).Value)) <= 0 Then
                            sb.Append("&nbsp")
                        Else
                            sb.Append(DataGridView1.Rows(idx).Cells(icol).Value)
                        End If
                        sb.Append("</td>")
                    Else
                        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(idx).Cells(icol).Value) Then
                            sb.Append("&nbsp")
                        ElseIf Len(Trim(DataGridView1.Rows(idx).Cells(icol).Value)) <= 0 Then
                            sb.Append("&nbsp")
                        Else
                            sb.Append(Net.WebUtility.HtmlEncode(DataGridView1.Rows(idx).Cells(icol).Value.ToString))
                        End If
                        sb.Append("</td>")
                    End If
                End If
            Next
            sb.Append("</tr>")
        Next
        ' The totals row uses the text already in tqty and tamount, so it shows whatever the last
        ' Compute produced.
        sb.Append("<tr align='center' valign='top'>")
        ' The totals row has a cell under each visible column: the label under RefNo, quantity
        ' under Qty and net amount under NetAmnt.
        For icol As Integer = 0 To DataGridView1.Columns.Count - 1
            If DataGridView1.Columns(icol).Visible Then
                sb.Append("<td align='right' valign='top' style='border: solid 1px black;'>")
                Select Case DataGridView1.Columns(icol).Name.ToUpper
                    Case "REFNO"
                        sb.Append("Total : ")
                    Case "QTY"
                        sb.Append(tqty.Text)
                    Case "NETAMNT"
                        sb.Append(tamount.Text)
                End Select
                sb.Append("</td>")
            End If
        Next
        sb.Append("</tr>")
        sb.Append("</table>")
        sb.Append("</p>")
        sb.Append("</body>")
        sb.Append("</html>")
        Return sb.ToString
    End Function

    Private Sub PanelAcct_Paint(sender As Object, e As PaintEventArgs) Handles PanelAcct.Paint

    End Sub

End Class
