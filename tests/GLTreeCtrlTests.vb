''' <summary>
''' One test a job of the Head of Accounts window, started as the start program starts it, on the
''' sample rows of db/glctrls.sql, which each test loads afresh.
''' </summary>
Public Class GLTreeCtrlTests
    Implements IDisposable

    ''' <summary>
    ''' The main window under test; the constructor builds a fresh one for each test and Dispose
    ''' releases it.
    ''' </summary>
    Private ReadOnly frm As GLTREECTRL.GLTreeCtrl

    ''' <summary>
    ''' Runs before every test, so each test starts from the same reloaded rows and a newly shown
    ''' window.
    ''' </summary>
    Public Sub New()
        ' An exception inside a dialog's handler then fails the test instead of opening an error window.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        ' SetSession points sComponentPath at the test program's base folder, which is where
        ' glctrls.sql is read from on the next line.
        SetSession()
        ' The whole script runs as one command; with no values passed, MakeCommand binds no
        ' parameters.
        execdata(dsnCompType, dsnCompStr, File.ReadAllText(Path.Combine(sComponentPath, "glctrls.sql")))
        frm = New GLTREECTRL.GLTreeCtrl
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
    End Sub

    Private Function Listed(ByVal column As String) As String()
        ' Returns one string per grid row, in the order the grid shows them.
        Return frm.FindGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(column).Value.ToString).ToArray
    End Function

    Private Function Scalar(ByVal query As String, ByVal ParamArray values() As Object) As String
        ' The query must return at least one row, since Rows(0) on an empty table throws.
        Return getdata(dsnCompType, dsnCompStr, query, values).Rows(0)(0).ToString
    End Function

    ''' <summary>
    ''' Runs action on the first visible form for which match is True, once a modal loop shows it.
    ''' </summary>
    Private Shared Sub WhenShown(ByVal match As Func(Of Form, Boolean), ByVal action As Action(Of Form))
        ' The timer ticks only while a message loop runs, so the check first fires inside the loop
        ' that a modal ShowDialog or MsgBox starts.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim shown As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso match(f))
                                 If shown IsNot Nothing Then
                                     ' Disposing the timer before the action means the action runs
                                     ' once, even when it opens another modal window whose loop
                                     ' keeps ticking.
                                     tmr.Dispose()
                                     action(shown)
                                 End If
                             End Sub
        tmr.Start()
    End Sub

    Private Shared Function IsMessageBox(ByVal f As Form) As Boolean
        ' A MsgBox window is recognised only by the runtime type name the tests expect, since no
        ' public type is checked.
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    <Fact>
    Public Sub OpenTheWindow()
        Assert.Equal("Head of Accounts @ DEMO (ADMIN) Rel. 1.0.0.0", frm.Text)
        Assert.True(frm.AutoRefresh.Checked)
        Assert.Equal({"S.No.", "AccountsCode", "AccountsDescription", "Group", "Type", "ParentsId", "ParentsDescription"},
                     frm.FindGrid.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText).ToArray)
        Assert.Equal({"1", "2", "3", "4", "5"}, Listed("rowid"))
        ' Codes sort as text, so 100201 and 10020101 come before 2001, and 30 comes last.
        Assert.Equal({"1001", "100201", "10020101", "2001", "30"}, Listed("ctrlcode"))
        Assert.Equal({"Assets", "Bank Accounts", "Bank Accounts", "Liabilities", ""}, Listed("parentdesc"))
    End Sub

    <Fact>
    Public Sub RowsAreColouredByCodeLength()
        ' Matched with the codes on the list: 1001 and 2001 (4 digits) are DarkBlue, 100201 (6) is
        ' DarkSlateBlue, 10020101 (8) is Black, and 30 (2) is Blue.
        Assert.Equal({Color.DarkBlue, Color.DarkSlateBlue, Color.Black, Color.DarkBlue, Color.Blue},
                     frm.FindGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.DefaultCellStyle.ForeColor).ToArray)
    End Sub

    <Fact>
    Public Sub FindMatchesTypedTextAnywhereWithWildcards()
        ' "020" sits inside both 100201 and 10020101, so the code filter matches text anywhere in
        ' the code.
        frm.findctrlcode.Text = "020"
        Assert.Equal({"100201", "10020101"}, Listed("ctrlcode"))
        frm.findctrlcode.Text = ""
        ' The apostrophe must reach the query as data; the expected match, 2001, has the
        ' description O'Neil Traders.
        frm.findctrldesc.Text = "O'N"
        Assert.Equal({"2001"}, Listed("ctrlcode"))
        frm.findctrldesc.Text = "e\A"
        Assert.Equal({"100201"}, Listed("ctrlcode"))
        frm.findctrldesc.Text = "B_nk%Acc"
        Assert.Equal({"10020101"}, Listed("ctrlcode"))
    End Sub

    <Fact>
    Public Sub FindFiltersByStatus()
        frm.findacctstatus.Text = "INACTIVE"
        ' Only 10020101 is inactive among the listed rows, so the ACTIVE filter returns the other
        ' four.
        Assert.Equal({"10020101"}, Listed("ctrlcode"))
        frm.findacctstatus.Text = "ACTIVE"
        Assert.Equal({"1001", "100201", "2001", "30"}, Listed("ctrlcode"))
        frm.findacctstatus.Text = "ALL"
        Assert.Equal(5, frm.FindGrid.Rows.Count)
    End Sub

    <Fact>
    Public Sub WithoutAutoRefreshOnlyFindNowRequeries()
        ' With AutoRefresh off, typing in a find box leaves all 5 rows listed until FindNow is
        ' clicked.
        frm.AutoRefresh.Checked = False
        frm.findctrldesc.Text = "Cash"
        Assert.Equal(5, frm.FindGrid.Rows.Count)
        frm.FindNow.PerformClick()
        Assert.Equal({"1001"}, Listed("ctrlcode"))
    End Sub

    <Fact>
    Public Sub RefreshTreeReloads()
        ' The change goes straight to the table, so only the reload button can bring it into the
        ' grid; row 0 is 1001.
        execdata(dsnCompType, dsnCompStr, "update glctrls set ctrldesc=@p0 where ctrlcode=@p1", "Petty Cash", "1001")
        frm.ToolStripButton2.PerformClick()
        Assert.Equal("Petty Cash", frm.FindGrid.Rows(0).Cells("ctrldesc").Value)
    End Sub

    <Fact>
    Public Sub NewSavesAnAccountThatTheListShows()
        ' Records ctrlcode as the dialog opens; an empty value is what puts GLTreeCtrlUpdt into
        ' add mode.
        Dim opened As String = Nothing
        WhenShown(Function(f) TypeOf f Is GLTreeCtrlUpdt,
                  Sub(f)
                      Dim dlg As GLTreeCtrlUpdt = DirectCast(f, GLTreeCtrlUpdt)
                      opened = dlg.ctrlcode.Text
                      dlg.ctrlcode.Text = "2003"
                      dlg.ctrldesc.Text = "Smith & Co"
                      dlg.acctgroup.Text = "LIABILITIES"
                      dlg.accttype.Text = "BS"
                      dlg.parentcode.Text = "20"
                      dlg.cmdSave.PerformClick()
                  End Sub)
        ' The click returns only after the dialog closes, which cmdSave does after inserting the
        ' row.
        frm.cmdNew.PerformClick()
        Assert.Equal("", opened)
        ' In text order, 2003 falls between 2001 and 30, so it becomes row 4 of the six rows.
        Dim row As DataGridViewRow = frm.FindGrid.Rows(4)
        Assert.Equal({"2003", "Smith & Co", "LIABILITIES", "BS", "20", "Liabilities"},
                     {"ctrlcode", "ctrldesc", "acctgroup", "accttype", "parentcode", "parentdesc"}.Select(Function(c) row.Cells(c).Value.ToString).ToArray)
    End Sub

    <Fact>
    Public Sub EditSavesTheAccountAndSelectsItAgain()
        Dim loaded As String = ""
        ' Row 3 holds account 2001; the edit button opens the dialog for the current row.
        frm.FindGrid.CurrentCell = frm.FindGrid.Rows(3).Cells(2)
        WhenShown(Function(f) TypeOf f Is GLTreeCtrlUpdt,
                  Sub(f)
                      Dim dlg As GLTreeCtrlUpdt = DirectCast(f, GLTreeCtrlUpdt)
                      ' ReadOnly is True because the dialog found a code and loaded the row in
                      ' edit mode; an inactive value of 0 shows as ACTIVE.
                      loaded = String.Join("|", dlg.ctrlcode.Text, dlg.ctrlcode.ReadOnly, dlg.ctrldesc.Text, dlg.parentcode.Text, dlg.acctstatus.Text)
                      dlg.ctrldesc.Text = "O'Neil & Sons"
                      ' INACTIVE is item 1, and SelectedIndex is what the save writes into the
                      ' inactive column.
                      dlg.acctstatus.Text = "INACTIVE"
                      dlg.cmdSave.PerformClick()
                  End Sub)
        frm.cmdEdt.PerformClick()
        Assert.Equal("2001|True|O'Neil Traders|20|ACTIVE", loaded)
        Assert.Equal("O'Neil & Sons|1", Scalar("select concat(ctrldesc,'|',inactive) from glctrls where ctrlcode=@p0", "2001"))
        ' Single fails unless exactly one cell is selected after the save.
        Dim selected As DataGridViewCell = frm.FindGrid.SelectedCells.Cast(Of DataGridViewCell)().Single
        Assert.Equal("2001", frm.FindGrid.Rows(selected.RowIndex).Cells("ctrlcode").Value)
    End Sub

    <Fact>
    Public Sub DialogRefusesAnEmptyDescriptionAndAnExistingCode()
        Dim messages As Integer = 0
        WhenShown(Function(f) TypeOf f Is GLTreeCtrlUpdt,
                  Sub(f)
                      Dim dlg As GLTreeCtrlUpdt = DirectCast(f, GLTreeCtrlUpdt)
                      ' The three tries trip the three refusals in turn: a blank code, a blank
                      ' description for 3001, and the existing code 1001.
                      For Each code As String In {"", "3001", "1001"}
                          dlg.ctrlcode.Text = code
                          dlg.ctrldesc.Text = If(code = "3001", "", "Duplicate")
                          ' Registered before each click, because the MsgBox blocks inside cmdSave
                          ' until the handler closes it.
                          WhenShown(AddressOf IsMessageBox, Sub(msg)
                                                                messages += 1
                                                                msg.Close()
                                                            End Sub)
                          dlg.cmdSave.PerformClick()
                      Next
                      ' The dialog closes without saving, so the table must still match the loaded
                      ' sample.
                      dlg.cmdExt.PerformClick()
                  End Sub)
        frm.cmdNew.PerformClick()
        Assert.Equal(3, messages)
        ' The row count is unchanged and 1001 keeps its description, so none of the refused saves
        ' wrote anything.
        Assert.Equal("9|Cash in Hand", Scalar("select concat(count(*),'|',max(case when ctrlcode=@p0 then ctrldesc end)) from glctrls", "1001"))
    End Sub

    <Fact>
    Public Sub PreviewShowsTheListedAccountsAsHtml()
        Dim shown As Boolean = False
        execdata(dsnCompType, dsnCompStr, "update glctrls set ctrldesc=@p0 where ctrlcode=@p1", "Shares < 1 Year & Bonds", "30")
        ' Filtering to 30 leaves one row, which the report numbers 1.
        frm.findctrlcode.Text = "30"
        WhenShown(Function(f) TypeOf f Is ShowHTMLRpt,
                  Sub(f)
                      shown = True
                      f.Close()
                  End Sub)
        frm.cmdPrvw.PerformClick()
        Assert.True(shown)
        ' Under Mono the WebBrowser has no engine and keeps no DocumentText, so the report is read
        ' from the function that Preview hands it from.
        Dim html As String = frm.GetType().GetMethod("ConvertToHtmlFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)
        Assert.Contains("<center><h1>Demo Trading Company</center></h1><center><h3>Head of Accounts</center></h3>", html)
        Assert.Contains(">S.No.</td>", html)
        Assert.Contains(">ParentsDescription</td>", html)
        Assert.Contains("<td align='right' valign='top' style='border: solid 1px blue;'>1</td>" &
                        "<td align='left' valign='top' style='border: solid 1px blue;'>30</td>", html)
        Assert.Contains("'>Shares &lt; 1 Year &amp; Bonds</td>", html)
        ' An empty parent description becomes &nbsp in its cell.
        Assert.Contains("'>PL</td><td align='left' valign='top' style='border: solid 1px blue;'>&nbsp</td>", html)
    End Sub

    <Fact>
    Public Sub PreviewOfAnEmptyListOpensNoReport()
        Dim shown As New List(Of String)
        frm.findctrlcode.Text = "none"
        ' Catches any window other than the main one, so a report window opening would also be
        ' recorded.
        WhenShown(Function(f) f IsNot frm,
                  Sub(f)
                      shown.Add(f.GetType().Name)
                      f.Close()
                  End Sub)
        frm.cmdPrvw.PerformClick()
        ' Only a message appears; no ShowHTMLRpt is opened for an empty list.
        Assert.Equal({"MessageBoxForm"}, shown)
    End Sub

    <Fact>
    Public Sub CloseClosesTheWindow()
        frm.cmdExt.PerformClick()
        ' Closing a window shown without ShowDialog also disposes it.
        Assert.True(frm.IsDisposed)
    End Sub

    ''' <summary>
    ''' Runs each step on its own tick of a running message loop, where keys pass through
    ''' ProcessCmdKey as a user's do; Application.DoEvents would skip that.
    ''' </summary>
    Private Shared Sub RunInMessageLoop(ByVal ParamArray steps() As Action)
        ' Steps run in the order they were given, one per tick.
        Dim queue As New Queue(Of Action)(steps)
        Dim loopContext As New ApplicationContext
        ' The 300 ms gap gives keys sent in one step time to be handled before the next step runs.
        Dim tmr As New Timer With {.Interval = 300}
        AddHandler tmr.Tick, Sub()
                                 If queue.Count = 0 Then
                                     tmr.Dispose()
                                     ' Ends the Application.Run below, so the method returns only
                                     ' after every step has run.
                                     loopContext.ExitThread()
                                 Else
                                     queue.Dequeue()()
                                 End If
                             End Sub
        tmr.Start()
        Application.Run(loopContext)
    End Sub

    <Fact>
    Public Sub EnterMovesToTheNextControlAndClicksButtons()
        Dim afterEnter As Control = Nothing
        ' With AutoRefresh off, only the FindNow click can narrow the list to 2001.
        frm.AutoRefresh.Checked = False
        frm.findctrlcode.Text = "2001"
        ' SendKeys under Mono goes to the window that the window manager calls active.
        RunInMessageLoop(Sub()
                             frm.Activate()
                             frm.findctrlcode.Focus()
                         End Sub,
                         Sub() SendKeys.Send("{ENTER}"),
                         Sub()
                             afterEnter = frm.ActiveControl
                             frm.FindNow.Focus()
                             SendKeys.Send("{ENTER}")
                         End Sub)
        ' Enter in the code box moved focus to the next control, AutoRefresh, without clicking
        ' anything.
        Assert.Same(frm.AutoRefresh, afterEnter)
        ' Enter on FindNow clicked it, which ran the find with the typed code.
        Assert.Equal({"2001"}, Listed("ctrlcode"))
    End Sub
End Class
