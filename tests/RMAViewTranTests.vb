Imports System.IO
Imports System.Windows.Forms
Imports MODRMAVIEWSTATUS
Imports Xunit

''' <summary>
''' RMAViewTran as the example's shell opens it: Program.Login sets the session globals and makes
''' the company database through the SQL Server stand-in, here in a new folder a test.
''' </summary>
Public Class RMAViewTranTests
    Implements IDisposable

    ' Branch 1 from 10 to 31 January 2026 holds RMARET 1 (two lines), RMAISS 1 and RMARET 2 (late on
    ' the 31st). Left out: a cancelled voucher, one on each side of the range, one of branch 2 and
    ' an invoice.
    Private Const TestData As String =
        "insert into projmast values (1, 'Alpha Project'), (2, 'Beta Project');" &
        "insert into glaccts values ('C001', 'First Customer'), ('C002', 'Second Customer');" &
        "insert into icitems values ('I001', 'First Item', 'NOS'), ('I002', 'Second Item', 'NOS');" &
        "insert into icloca values (1, 'L01', 'Store');" &
        "insert into glmast values (1, 'RMARET', 1, '2026-01-10 00:00:00', 'RMA', 'C001', 'REF-A1', 1, 0)," &
        " (1, 'RMAISS', 1, '2026-01-20 00:00:00', 'RMA', 'C002', 'REF-B2', null, null)," &
        " (1, 'RMARET', 2, '2026-01-31 15:30:00', 'RMA', 'C001', 'OTHER', 2, 0)," &
        " (1, 'RMARET', 3, '2026-01-15 00:00:00', 'RMA', 'C001', 'REF-C3', null, 1)," &
        " (1, 'RMAISS', 2, '2026-01-09 23:59:00', 'RMA', 'C002', 'REF-D4', null, 0)," &
        " (1, 'RMAISS', 3, '2026-02-01 00:00:00', 'RMA', 'C002', 'REF-E5', null, 0)," &
        " (2, 'RMARET', 1, '2026-01-15 00:00:00', 'RMA', 'C001', 'REF-F6', null, 0)," &
        " (1, 'SALINV', 1, '2026-01-15 00:00:00', 'INV', 'C001', 'REF-G7', null, 0);" &
        "insert into ictran (BranCode, VochType, VochNo, TranNo, LocaCode, ItemCode, Qty, DrCrSign) values" &
        " (1, 'RMARET', 1, 1, 'L01', 'I001', 2, 1), (1, 'RMARET', 1, 2, 'L01', 'I002', 3, 1)," &
        " (1, 'RMAISS', 1, 1, 'L01', 'I001', 4, -1), (1, 'RMARET', 2, 1, 'L01', 'I002', 1, 1)," &
        " (1, 'RMARET', 3, 1, 'L01', 'I001', 7, 1), (1, 'RMAISS', 2, 1, 'L01', 'I001', 7, -1)," &
        " (1, 'RMAISS', 3, 1, 'L01', 'I001', 7, -1), (2, 'RMARET', 1, 1, 'L01', 'I001', 7, 1)," &
        " (1, 'SALINV', 1, 1, 'L01', 'I001', 7, -1);"
    ''' <summary>
    ''' The three vouchers in range, each with its quantity times DrCrSign summed and negated:
    ''' RMARET 1 is 2+3=5, shown as -5; RMAISS 1 is 4*-1=-4, shown as 4; RMARET 2 is -1. RMARET 2 is
    ''' at 15:30 on the 31st, so the end date takes in its whole day.
    ''' </summary>
    Private Const AllShown As String = "RMARET1=-5;RMAISS1=4;RMARET2=-1"

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own folder. Login deletes
    ''' company.db there and makes it again.
    ''' </summary>
    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "rmaviewtran-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly f As RMAViewTran

    ''' <summary>
    ''' Login comes first because it sets dsnCompType and dsnCompStr and makes the schema that
    ''' TestData fills. The module dates are set before the form is made, because its load falls
    ''' back on them.
    ''' </summary>
    Public Sub New()
        Example.Program.Login(sFolder)
        getdataseq(dsnCompType, dsnCompStr, TestData)
        mdatefm = #1/10/2026# : mdateto = #1/31/2026#
        f = New RMAViewTran
    End Sub

    ''' <summary>
    ''' ToList copies OpenForms first, since disposing a form takes it out of that collection.
    ''' Source-document windows that ShowSourceDoc leaves open are disposed too, before the folder
    ''' and its database go.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each o As Form In Application.OpenForms.Cast(Of Form).ToList
            o.Dispose()
        Next
        Directory.Delete(sFolder, True)
    End Sub

    ' Opens the screen and clicks Show; the grid's lines as "typeNo=qty", joined with ";".
    Private Function Shown() As String
        ' Shows the form only once, so repeated calls keep the filter values that a test has typed
        ' in between.
        If Not f.Visible Then f.Show()
        f.cmdShowReport.PerformClick()
        ' Each cell value is joined with &, so one RMARET 1 summary row reads "RMARET1=-5".
        Return String.Join(";", f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(
                           Function(r) r.Cells("VochType").Value & r.Cells("VochNo").Value & "=" & r.Cells("Qty").Value))
    End Function

    ' Runs answer on the next modal window while the code under test waits in it; click() opens it.
    Private Shared Function OnDialog(ByVal click As Action, ByVal answer As Action(Of Form)) As Form
        ' ShowDialog blocks click() until its window closes. The timer still ticks inside that
        ' modal loop, so answer runs while click() waits. Dialog stays Nothing if no modal form
        ' appears before click() returns.
        Dim dialog As Form = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.Modal)
                               ' Stopping before answer keeps answer to a single run, even if
                               ' closing takes longer than a tick.
                               If dialog IsNot Nothing Then t.Stop() : answer(dialog)
                           End Sub
        t.Start()
        click()
        t.Dispose()
        Return dialog
    End Function

    <Fact>
    Public Sub Load_SetsTitleRemembersDatesBindsProjectsAndListsTypes()
        ' Login made the parameters folder. A readable datefm.txt overrides mdatefm.
        File.WriteAllText(Path.Combine(sFolder, "parameters", "datefm.txt"), "2026-01-05")
        File.WriteAllText(Path.Combine(sFolder, "parameters", "dateto.txt"), "not a date")
        f.Show()
        ' Built from sMenudesc, sCompName and sUserId, with a trailing space.
        Assert.Equal("RMA View Status @ Demo Company (demo) ", f.Text)
        Assert.Equal(#1/5/2026#, f.datefm.Value)
        ' An unreadable file leaves the module date as it was.
        Assert.Equal(#1/31/2026#, f.dateto.Value)
        Assert.Equal(2, f.projdesc.Items.Count)
        Assert.Equal(-1, f.projdesc.SelectedIndex)
        ' Listed in this order, none checked. The other tests show that no ticks lists every type.
        Assert.Equal({"[RMARET] - Return for Warranty", "[RMAISS] - Issue Back to Customer"}, f.vochtypelist.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub Show_SummaryIsOneLinePerVoucherInTheRangeWithItsQuantityNegated()
        Assert.Equal(AllShown, Shown())
        ' The sum of the three rows: -5+4-1 = -2.
        Assert.Equal("-2", f.tqty.Text)
        Assert.True(f.cmdPrnt.Enabled)
        ' An access string that denies printing (position 4) keeps Print disabled.
        sAccess = "1110"
        ' A second form is made after sAccess changes and is disposed by the Using block.
        Using g As New RMAViewTran
            g.Show() : g.cmdShowReport.PerformClick()
            Assert.False(g.cmdPrnt.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Show_DetailIsOneLinePerItemLine()
        ' Detail gives one row per ictran line, in TranNo order, so RMARET 1 splits into -2 and
        ' -3.
        f.RadioButton1.Checked = True
        Assert.Equal("RMARET1=-2;RMARET1=-3;RMAISS1=4;RMARET2=-1", Shown())
    End Sub

    <Fact>
    Public Sub Show_FiltersByItemCustomerReferenceAndProject()
        f.Show()
        f.itemcdfm.Text = "I002"
        ' Only the I002 lines count: RMARET 1 keeps its -3 line and RMARET 2 its -1.
        Assert.Equal("RMARET1=-3;RMARET2=-1", Shown())
        ' Each box is cleared before the next is set, since the filters combine. Of C002's
        ' vouchers, RMAISS 2 and 3 fall outside the dates.
        f.itemcdfm.Text = "" : f.corrcode.Text = "C002"
        Assert.Equal("RMAISS1=4", Shown())
        f.corrcode.Text = "" : f.refno.Text = "EF-"
        ' "EF-" sits inside REF-A1 and REF-B2, so the match is on contained text. RMARET 2's
        ' "OTHER" is left out.
        Assert.Equal("RMARET1=-5;RMAISS1=4", Shown())
        ' Text that names no project matches the vouchers without one.
        f.refno.Text = "" : f.projdesc.Text = "none such"
        Assert.Equal("RMAISS1=4", Shown())
        ' Projects are ordered by projdesc, so index 1 is Beta Project, code 2, which only RMARET
        ' 2 carries.
        f.projdesc.SelectedIndex = 1
        Assert.Equal("RMARET2=-1", Shown())
        f.refno.Text = "NOTHING"
        Assert.Equal("", Shown())
        ' An empty result leaves Print disabled.
        Assert.False(f.cmdPrnt.Enabled)
    End Sub

    <Fact>
    Public Sub Show_RemembersTheDatesForTheNextLoad()
        f.Show()
        f.datefm.Value = #1/20/2026# : f.dateto.Value = #1/31/2026#
        ' The from-date is inclusive: RMAISS 1 is dated exactly the 20th.
        Assert.Equal("RMAISS1=4;RMARET2=-1", Shown())
        ' With the module dates reset, g can only get 20 and 31 January from what Show stored.
        mdatefm = Today : mdateto = Today
        Using g As New RMAViewTran
            g.Show()
            Assert.Equal(#1/20/2026#, g.datefm.Value)
            Assert.Equal(#1/31/2026#, g.dateto.Value)
        End Using
    End Sub

    <Fact>
    Public Sub SelectAllAndNone_CheckTheTypesAndDisablePrint()
        f.Show()
        f.vochtypelist.SetItemChecked(1, True)
        ' Checking only RMAISS narrows the list. Checking both types, below, gives the same rows
        ' as checking none.
        Assert.Equal("RMAISS1=4", Shown())
        f.vochtypeAll.PerformClick()
        Assert.Equal(2, f.vochtypelist.CheckedItems.Count)
        ' Print stays disabled after the check changes until Show is clicked again.
        Assert.False(f.cmdPrnt.Enabled)
        Assert.Equal(AllShown, Shown())
        f.vochtypeNone.PerformClick()
        Assert.Equal(0, f.vochtypelist.CheckedItems.Count)
        Assert.False(f.cmdPrnt.Enabled)
    End Sub

    <Fact>
    Public Sub ItemLookup_PutsTheChosenItemCodeInTheBox()
        f.Show()
        OnDialog(AddressOf f.h_itemcdfm.PerformClick,
                 Sub(d)
                     Dim grid As DataGridView = CType(d.Controls("DataGridView1"), DataGridView)
                     ' The items are ordered by itemcode, so row 1 is I002. AcceptButton closes
                     ' the lookup with OK, and HelpShow returns that row's itemcode.
                     grid.CurrentCell = grid.Rows(1).Cells(0)
                     CType(d.AcceptButton, Button).PerformClick()
                 End Sub)
        Assert.Equal("I002", f.itemcdfm.Text)
    End Sub

    <Fact>
    Public Sub CustomerLookup_F2ClosedWithoutAChoiceLeavesTheBox()
        f.Show()
        f.corrcode.Text = "C9"
        Dim listed As Integer
        ' OnKeyDown is protected, so F2 is raised through reflection. Closing with Cancel makes
        ' HelpShow return the current text, C9.
        OnDialog(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.corrcode, {New KeyEventArgs(Keys.F2)}),
                 Sub(d)
                     listed = CType(d.Controls("DataGridView1"), DataGridView).Rows.Count
                     CType(d.CancelButton, Button).PerformClick()
                 End Sub)
        ' Both glaccts rows are listed. The C9 in the box does not narrow the lookup.
        Assert.Equal(2, listed)
        Assert.Equal("C9", f.corrcode.Text)
    End Sub

    <Fact>
    Public Sub Print_EmptyGridGivesTheMessage()
        f.Show()
        Dim message As Object = Nothing
        ' Mono's message box keeps its text in msgbox_text.
        OnDialog(AddressOf f.cmdPrnt.PerformClick,
                 Sub(o)
                     message = o.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(o)
                     ' Closing the message box lets PerformClick return.
                     o.Close()
                 End Sub)
        ' No Show was clicked, so the grid is empty when Print runs.
        Assert.Equal("Data not exist for selected criteria", message)
    End Sub

    <Fact>
    Public Sub Print_ShowsTheLinesAsAnHtmlReport()
        ' Fills the grid so that Print has lines.
        Shown()
        Dim d As Form = OnDialog(AddressOf f.cmdPrnt.PerformClick, Sub(o) o.Close())
        Assert.IsType(Of ShowHTMLRpt)(d)
        ' ConvertToHtmlFile is private and returns the report's HTML as a string.
        Dim html As String = GetType(RMAViewTran).GetMethod("ConvertToHtmlFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
        Assert.Contains("<h1>Demo Company</center></h1>", html)
        ' The period uses sDtFormatMMM, dd/MMM/yyyy.
        Assert.Contains("For the Period : 10/Jan/2026 - 31/Jan/2026", html)
        Assert.Contains(">10-01-2026<", html)
        Assert.Contains(">First Customer<", html)
        ' RMARET 1's -5 appears as -05.00, and the total -2 as -2.00.
        Assert.Contains(">-05.00<", html)
        Assert.Contains(">-2.00<", html)
    End Sub

    <Fact>
    Public Sub DoubleClick_OpensTheVoucherReadOnly()
        Shown()
        ' Cell (0,0) is on the first row, RMARET 1. ShowSourceDoc opens a modeless form, which is
        ' the last in OpenForms.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.DataGridView1, {New DataGridViewCellEventArgs(0, 0)})
        Dim doc As Form = Application.OpenForms.Cast(Of Form).Last
        Dim grid As DataGridView = CType(doc.Controls("DataGridView1"), DataGridView)
        Assert.Equal("RMARET 1", doc.Text)
        Assert.True(grid.ReadOnly)
        Assert.Equal({"I001", "I002"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("ItemCode").Value.ToString))
    End Sub

    <Fact>
    Public Sub Close_ClosesTheScreen()
        f.Show()
        f.cmdExt.PerformClick()
        ' Closing a form shown modelessly disposes it.
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub Enter_MovesToTheNextField()
        ' Enter is typed, and the Tab it sends handled, in the screen's own message loop.
        Dim ticks As Integer, moved As Control = Nothing
        ' ShowDialog runs the timer inside the form's own loop. Tick 1 types Enter, and tick 3
        ' reads the focus after the Tab has been handled. Close then ends ShowDialog.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ticks += 1
                               If ticks = 1 Then f.itemcdfm.Focus() : SendKeys.Send("{ENTER}")
                               If ticks = 3 Then t.Stop() : moved = f.ActiveControl : f.Close()
                           End Sub
        t.Start()
        f.ShowDialog()
        ' datefm is the field after itemcdfm.
        Assert.Same(f.datefm, moved)
    End Sub

    <Fact>
    Public Sub Resize_CentresTheFormOnTheWorkingArea()
        f.Show()
        ' 801 by 501 gives half-sizes with .5. For example, a working area of 1024 by 768 gives
        ' CInt(111.5) = 112 and CInt(133.5) = 134, since CInt rounds halves to even.
        f.Size = New Drawing.Size(801, 501)
        Dim r As Drawing.Rectangle = Screen.FromControl(f).WorkingArea
        Assert.Equal(r.Top + CInt(r.Height / 2 - 250.5), f.Top)
        Assert.Equal(r.Left + CInt(r.Width / 2 - 400.5), f.Left)
    End Sub
End Class
