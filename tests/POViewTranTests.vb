''' <summary>
''' Drives the purchase register through its buttons, lists and keys on the sample database. Each
''' test opens a fresh form with OpenForm and checks the grid through the voucher list that Show
''' returns. The expected lists follow from the sample rows: the March summary for branch 1 gives
''' 1,2, widening to April adds 5, ticking all branches adds 3, and the detail view repeats voucher
''' 1 once for each of its two lines. Message boxes, pick lists, the save dialog and the report
''' window are caught and answered through WithDialog. Saved dates are checked across two forms,
''' because one Show writes them and the next load reads them.
''' </summary>
Public Class POViewTranTests
    <Fact>
    Public Sub LoadSetsTitleRightsSavedDatesAndLists()
        IO.File.WriteAllText(IO.Path.Combine(Folder, "parameters", "datefm.txt"), "2026-02-03")
        Dim f = OpenForm("1110111")
        Dim ver = FileVersionInfo.GetVersionInfo(GetType(POViewTran).Assembly.Location).FileVersion
        Assert.Equal("Purchase Register @ Test Co (tester) Rel. " & ver, f.Text)
        Assert.Equal(#2/3/2026#, mdatefm)
        Assert.False(f.cmdPrnt.Visible)
        Assert.Equal({"1 - Main"}, f.BranchList.CheckedItems.Cast(Of Object).Select(Function(o) o.ToString))
        Assert.Equal(2, f.BranchList.Items.Count)
        Assert.Equal({"IMP", "POR", "PUR", "PRT"}, f.vochtypelist.Items.Cast(Of Object).Select(Function(o) o.ToString.Substring(0, 3)))
        f.Close()
        f = OpenForm()
        Assert.True(f.cmdPrnt.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub ShowSavesDatesThatTheNextLoadReads()
        Dim f = OpenForm()
        f.datefm.Value = #3/4/2026#
        Show(f)
        f.Close()
        f = OpenForm()
        f.Close()
        Assert.Equal(#3/4/2026#, mdatefm)
    End Sub

    <Fact>
    Public Sub EnterMovesOnFromATextBoxOnly()
        Dim f = OpenForm()
        f.ActiveControl = f.itemcode
        Assert.True(Press(f.itemcode, Keys.Enter))
        f.ActiveControl = f.BranchList
        Assert.False(Press(f.BranchList, Keys.Enter))
        f.Close()
    End Sub

    <Fact>
    Public Sub SummaryShowsOneRowPerVoucherWithTotals()
        Dim f = OpenForm()
        Assert.Equal("1,2", Show(f))
        Assert.Equal("12", f.tqty.Text)
        Assert.Equal("55", f.tamount.Text)
        Assert.True(f.cmdPrnt.Enabled)
        f.dateto.Value = #4/30/2026#
        Assert.Equal("1,2,5", Show(f))
        f.BranAll.PerformClick()
        Assert.Equal("1,2,5,3", Show(f))
        f.itemcode.Text = "I002"
        Assert.Equal("1,3", Show(f))
        Assert.Equal("5", f.tqty.Text)
        f.itemcode.Text = ""
        f.corrcode.Text = "S002"
        Assert.Equal("3", Show(f))
        f.corrcode.Text = ""
        f.refno.Text = "inv-1"
        Assert.Equal("1", Show(f))
        f.refno.Text = ""
        f.projcode.Text = "7"
        Assert.Equal("1", Show(f))
        f.projcode.Text = ""
        f.pctrcode.Text = "P2"
        Assert.Equal("2", Show(f))
        f.pctrcode.Text = ""
        f.projcode.Text = "8"
        Assert.Equal("", Show(f))
        Assert.False(f.cmdPrnt.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub VoucherTypeButtonsChangeTheTypesShown()
        Dim f = OpenForm()
        f.dateto.Value = #4/30/2026#
        f.vochtypelist.SetItemChecked(3, True)
        Assert.Equal("2", Show(f))
        f.vochtypeAll.PerformClick()
        Assert.Equal(4, f.vochtypelist.CheckedItems.Count)
        f.vochtypelist.SetItemChecked(2, False)
        Assert.Equal("2,5", Show(f))
        f.vochtypeNone.PerformClick()
        Assert.Equal(0, f.vochtypelist.CheckedItems.Count)
        Assert.Equal("1,2,5", Show(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub DetailShowsOneRowPerLine()
        Dim f = OpenForm()
        f.btnDetail.Checked = True
        Assert.Equal("1,1,2", Show(f))
        Assert.Equal("I002", f.DataGridView1.Rows(1).Cells("itemcode").Value)
        Assert.Equal("12", f.tqty.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub BranchButtonsTickAllOrTheUsersBranch()
        Dim f = OpenForm()
        f.BranAll.PerformClick()
        Assert.Equal(2, f.BranchList.CheckedItems.Count)
        f.BranDefault.PerformClick()
        Assert.Equal({0}, f.BranchList.CheckedIndices.Cast(Of Integer))
        f.Close()
    End Sub

    <Fact>
    Public Sub OldFromDateGivesMessageAndResetsDates()
        Dim f = OpenForm()
        sReportLimitDays = 100
        Dim dlg = WithDialog(Sub() Show(f))
        Assert.Equal("MessageBoxForm", dlg.GetType().Name)
        Assert.Equal(Today.AddDays(-100), f.datefm.Value.Date)
        Assert.Equal(0, f.DataGridView1.RowCount)
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintOpensTheReportOrSaysThereAreNoRows()
        Dim f = OpenForm()
        f.cmdPrnt.Enabled = True
        Assert.Equal("MessageBoxForm", WithDialog(Sub() f.cmdPrnt.PerformClick()).GetType().Name)
        Show(f)
        Assert.IsType(Of ShowHTMLRpt)(WithDialog(Sub() f.cmdPrnt.PerformClick()))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExportWritesTheReportToTheChosenFile()
        Dim f = OpenForm()
        Assert.Equal("MessageBoxForm", WithDialog(Sub() f.ExportToExcelToolStripMenuItem.PerformClick()).GetType().Name)
        Dim file = IO.Path.Combine(Folder, "register.xls")
        Show(f)
        WithDialog(Sub() f.ExportToExcelToolStripMenuItem.PerformClick(), Sub(d) d.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "").Text = file)
        Assert.False(IO.File.Exists(file))
        WithDialog(Sub() f.ExportToExcelToolStripMenuItem.PerformClick(),
                   Sub(d)
                       d.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "").Text = file
                       d.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                   End Sub)
        Dim html = IO.File.ReadAllText(file)
        Assert.Contains("<h1>TEST CO PRINT", html)
        Assert.Contains("Purchase Register", html)
        Assert.Contains("For the Period : 01/Mar/2026 - 31/Mar/2026", html)
        Assert.Contains(">vochdate</td>", html)
        Assert.Contains(">02-03-2026</td>", html)
        Assert.Contains(">05-03-2026</td>", html)
        Assert.Contains(">12</td>", html)
        Assert.Contains(">55</td></tr></table>", html)
        f.Close()
    End Sub

    <Fact>
    Public Sub LookupsReturnThePickedCodeOrTheTextAsItWas()
        Dim f = OpenForm()
        f.cmdPrnt.Enabled = True
        Dim rows = 0
        WithDialog(Sub() f.h_corrcode.PerformClick(),
                   Sub(d)
                       rows = CType(d, HelpList).DataGridView1.RowCount
                       Press(CType(d, HelpList).txtFilter, Keys.Enter)
                   End Sub)
        Assert.Equal(2, rows)
        Assert.Equal("S001", f.corrcode.Text)
        Assert.False(f.cmdPrnt.Enabled)
        WithDialog(Sub() f.itemcode.Text = HelpShow("itemcode", "POViewTran", "Nut", "itemcode", 1, ""),
                   Sub(d)
                       rows = CType(d, HelpList).DataGridView1.RowCount
                       Press(CType(d, HelpList).txtFilter, Keys.Enter)
                   End Sub)
        Assert.Equal(1, rows)
        Assert.Equal("I002", f.itemcode.Text)
        WithDialog(Sub() f.h_projcode.PerformClick(), Sub(d) Press(CType(d, HelpList).DataGridView1, Keys.Escape))
        Assert.Equal("", f.projcode.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub DoubleClickOpensTheVoucherOfTheRow()
        Dim f = OpenForm()
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim dblClick = Sub(row As Integer) GetType(DataGridView).GetMethod("OnCellDoubleClick", flags).Invoke(f.DataGridView1, {New DataGridViewCellEventArgs(0, row)})
        For Each detail In {False, True}
            f.btnDetail.Checked = detail
            Show(f)
            Dim lines = 0
            Dim dlg = WithDialog(Sub() dblClick(f.DataGridView1.RowCount - 1), Sub(d) lines = CType(d, HelpList).DataGridView1.RowCount)
            Assert.Equal("PRT 2 of 05/Mar/2026 - S001 Acme Supplies", dlg.Text)
            Assert.Equal(1, lines)
        Next
        ' Mono's grid raises no CellDoubleClick for the header row, so the form's handler is called as the header would call it.
        Assert.Null(WithDialog(Sub() GetType(POViewTran).GetMethod("DataGridView1_CellDoubleClick", flags).Invoke(f, {f.DataGridView1, New DataGridViewCellEventArgs(0, -1)})))
        f.Close()
    End Sub

    <Fact>
    Public Sub CloseExitAndFileExitCloseTheForm()
        Dim f = OpenForm()
        f.cmdExt.PerformClick()
        Assert.True(f.IsDisposed)
        f = OpenForm()
        f.ExitToolStripMenuItem.PerformClick()
        Assert.True(f.IsDisposed)
        f = OpenForm()
        f.ExitToolStripMenuItem2.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
