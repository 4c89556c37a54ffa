''' <summary>
''' Lists glctrls accounts that have ctrldetl = 1 and are not cancelled, each with its parent's
''' description, in a read-only grid filtered by code, description and active status, and opens
''' GLTreeCtrlUpdt to add or edit one. Find_Now builds and runs the query, then styles the grid. It
''' runs on load, on the Find buttons, after each add or edit dialog closes, and on every filter
''' change while AutoRefresh is checked. The shared sFindctrlcode holds the code last opened for
''' editing, so the refreshed grid scrolls back to that row. Preview turns the grid's current rows
''' into an HTML table shown in ShowHTMLRpt.
''' </summary>
Public Class GLTreeCtrl
    Private ActiInit, CurRec, AddMode As VariantType
    Private mQuery As String
    Private MaxCode, CurrCode As VariantType
    Private dtFindHelpData As DataTable
    Private mFindQuery As String
    Private mFindCond As String
    Dim AlowAdd, AlowEdt, AlowDel, AlowPrnt As Boolean
    Dim mMenulevel As Integer
    Dim oldCode As String
    Dim swdesign As Integer

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
    ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' The key is read from the message's WParam, and the Enter test below is made against it.
        Dim keyPressed As Keys = CType(msg.WParam.ToInt32(), Keys)
        Select Case keyPressed
            Case Keys.Enter
                ' The match is on the exact runtime type name, so a control whose class has any
                ' other name, such as a subclass, falls through to the default handling.
                Dim ctrlName As String = Me.ActiveControl.GetType().Name.ToUpper
                Select Case ctrlName
                    Case ("TextBox").ToUpper
                        ' Enter is turned into Tab so focus moves to the next field, and returning
                        ' True consumes the original Enter.
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        Return True
                    Case ("ComboBox").ToUpper
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        Return True
                    Case ("DateTimePicker").ToUpper
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        Return True
                    Case Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                End Select
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    Private Sub GLAccts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim NewVersion As String = ""
        Dim ComponentName As String = Me.GetType.Assembly.GetName.Name
        ComponentName &= ".dll"
        ' The version is read from a dll named after this assembly in sComponentPath. If that file
        ' is absent, NewVersion stays empty and the title ends with "Rel. " and nothing after it.
        If System.IO.File.Exists(sComponentPath & "\" & ComponentName) Then
            Dim fvi As FileVersionInfo = FileVersionInfo.GetVersionInfo(sComponentPath & "\" & ComponentName)
            NewVersion = fvi.FileVersion.ToString
        End If
        Me.Text = sMenudesc & " @ " & sCompName & " (" & sUserId & ") Rel. " & NewVersion
        ' sAccess is read as positional flags: character 1 is add, 2 is edit, 3 is delete and 4 is
        ' print. Mid returns an empty string past the end, so a short string such as "11" leaves
        ' the edit flag on but the delete and print flags off.
        AlowAdd = If(Mid(sAccess, 1, 1) = "1", True, False)
        AlowEdt = If(Mid(sAccess, 2, 1) = "1", True, False)
        AlowDel = If(Mid(sAccess, 3, 1) = "1", True, False)
        AlowPrnt = If(Mid(sAccess, 4, 1) = "1", True, False)
        ActiInit = VariantType.Empty
        CurRec = VariantType.Empty
        AddMode = VariantType.Empty
        ' This is set before the first load, so from then on each filter edit requeries at once.
        AutoRefresh.Checked = True
        Find_Now()
    End Sub

    Private Sub cmdExt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Single quotes are doubled so the value stays inside its quoted literal, and backslashes are
    ''' doubled twice, for the literal and for LIKE, which also escapes with a backslash, so they
    ''' match as typed. For example, O'Ne\x becomes O''Ne\\\\x. The characters % and _ pass through
    ''' unchanged and still act as LIKE wildcards.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\\\"), "'", "''")
    End Function

    Private Sub Find_Now()
        ' Column order here (code, description, group, type, parent code, parent description) must
        ' match the positional header setup and the ctrlcode lookups below. The left join keeps
        ' accounts that have no parent, and their parentdesc comes back null.
        mQuery = "select a.ctrlcode,a.ctrldesc,a.acctgroup,a.accttype,a.parentcode,b.ctrldesc as parentdesc "
        mQuery &= "from (glctrls a "
        mQuery &= "left join glctrls b on b.ctrlcode=a.parentcode) "
        mQuery &= "where (a.iscancel is null or a.iscancel<=0) "
        mQuery &= "and (a.ctrldetl=1) "
        If Len(Trim(findctrlcode.Text)) <> 0 Then
            mQuery &= "and a.ctrlcode like '%" & SqlText(Trim(findctrlcode.Text)) & "%' "
        End If
        If Len(Trim(findctrldesc.Text)) <> 0 Then
            mQuery &= "and a.ctrldesc like '%" & SqlText(Trim(findctrldesc.Text)) & "%' "
        End If
        ' Only the exact text ALL skips the status filter. ACTIVE in any case selects rows where
        ' inactive is null or zero or less. Any other non-empty value, including a lowercase
        ' "all", selects rows where inactive is 1 or more.
        If Len(Trim(findacctstatus.Text)) <> 0 And Trim(findacctstatus.Text) <> "ALL" Then
            If UCase(Trim(findacctstatus.Text)) = "ACTIVE" Then
                mQuery &= "and (a.inactive is null or a.inactive<=0) "
            Else
                mQuery &= "and (a.inactive is not null and a.inactive>=1) "
            End If
        End If
        mQuery &= "order by a.ctrlcode "
        Dim dsFind As DataTable
        ' Each call replaces the grid's data source with a fresh table, so a sort or selection
        ' made earlier is lost unless it is restored below.
        dsFind = getdataseq(dsnCompType, dsnCompStr, mQuery)
        FindGrid.DataSource = dsFind
        With FindGrid
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            ' Headers and widths are set by index 0 to 6, so the grid must hold at least seven
            ' columns in this order or these lines fail.
            .Columns(0).HeaderText = "S.No."
            .Columns(0).Width = 50
            .Columns(1).HeaderText = "AccountsCode"
            .Columns(1).Width = 75
            .Columns(2).HeaderText = "AccountsDescription"
            .Columns(2).Width = 275
            .Columns(3).HeaderText = "Group"
            .Columns(3).Width = 75
            .Columns(4).HeaderText = "Type"
            .Columns(4).Width = 75
            .Columns(5).HeaderText = "ParentsId"
            .Columns(5).Width = 75
            .Columns(6).HeaderText = "ParentsDescription"
            .Columns(6).Width = 180
        End With
        For Each mRow As DataGridViewRow In FindGrid.Rows
            If Not mRow.IsNewRow Then
                If Not mRow.Cells("ctrlcode").Value Is DBNull.Value Then
                    ' Rows are coloured by the trimmed code length. For example, "10" (length 2)
                    ' is Blue, "1010" (4) is DarkBlue, "101001" (6) is DarkSlateBlue, and anything
                    ' longer is Black.
                    If Len(Trim(mRow.Cells("ctrlcode").Value)) <= 2 Then
                        mRow.DefaultCellStyle.ForeColor = Color.Blue
                    ElseIf Len(Trim(mRow.Cells("ctrlcode").Value)) <= 4 Then
                        mRow.DefaultCellStyle.ForeColor = Color.DarkBlue
                    ElseIf Len(Trim(mRow.Cells("ctrlcode").Value)) <= 6 Then
                        mRow.DefaultCellStyle.ForeColor = Color.DarkSlateBlue
                    Else
                        mRow.DefaultCellStyle.ForeColor = Color.Black
                    End If
                End If
            End If
        Next
        ' sFindctrlcode is a prefix match, so the first row in ctrlcode order that starts with it
        ' is scrolled to the top and gets its first cell selected. An empty value leaves the
        ' default selection.
        If Len(Trim(sFindctrlcode)) <> 0 Then
            FindGrid.ClearSelection()
            For i As Integer = 0 To FindGrid.Rows.Count - 1
                If CType(FindGrid.Rows(i).Cells("ctrlcode").Value, String).StartsWith(sFindctrlcode) Then
                    FindGrid.FirstDisplayedScrollingRowIndex = i
                    FindGrid.Item(0, i).Selected = True
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub FindNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindNow.Click
        Find_Now()
    End Sub

    Private Sub findacctstatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findacctstatus.SelectedIndexChanged
        If AutoRefresh.Checked Then Find_Now()
    End Sub

    Private Sub findctrldesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findctrldesc.TextChanged
        ' TextChanged fires on every keystroke, so with AutoRefresh on, each character typed
        ' reruns the whole database query.
        If AutoRefresh.Checked Then Find_Now()
    End Sub

    Private Sub findctrlcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findctrlcode.TextChanged
        If AutoRefresh.Checked Then Find_Now()
    End Sub

    Private Sub FindGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FindGrid.CellContentClick
    End Sub

    Private Sub FindGrid_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FindGrid.CellDoubleClick
        EditMe()
    End Sub

    Private Sub cmdEdt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdt.Click
        EditMe()
    End Sub

    Private Sub EditMe()
        ' A row must exist. The code is taken from the current row, and a null code is passed on
        ' as an empty string.
        If FindGrid.RowCount > 0 Then
            Dim mctrlcode As String = ""
            If IsDBNull(FindGrid.CurrentRow.Cells("ctrlcode").Value) Then
            Else
                mctrlcode = Trim(FindGrid.CurrentRow.Cells("ctrlcode").Value)
            End If
            ' The code is stored before the dialog opens so that the Find_Now after it returns
            ' scrolls back to the edited account.
            sFindctrlcode = mctrlcode
            Dim frmUpdt As New GLTreeCtrlUpdt
            With frmUpdt
                .ctrlcode.Text = mctrlcode
                ' ShowDialog blocks until the update form closes, so the refresh below always sees
                ' the saved changes.
                .ShowDialog()
            End With
            Find_Now()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Find_Now()
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ' The remembered code is cleared so the refresh after adding does not jump to the
        ' previously edited account.
        sFindctrlcode = ""
        Dim frmUpdt As GLTreeCtrlUpdt
        frmUpdt = New GLTreeCtrlUpdt
        With frmUpdt
            .ctrlcode.Text = ""
            .ShowDialog()
        End With
        Find_Now()
    End Sub

    Private Sub cmdPrvw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrvw.Click
        sIsErrors = 0.0#
        If sIsErrors > 0.0# Then
            Exit Sub
        Else
            ' With no rows, the preview stops with a message instead of producing an empty table.
            If FindGrid.Rows.Count <= 0 Then
                Me.Cursor = Cursors.Default
                MsgBox("Data not exist for selected criteria")
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim strHtml As String = ""
        strHtml = ConvertToHtmlFile()
        Me.Cursor = Cursors.Default
        Dim frmRpt As New ShowHTMLRpt
        With frmRpt
            .WebBrowser1.DocumentText = strHtml
            .ShowDialog()
        End With
    End Sub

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
        sb.Append("<center><h3>Head of Accounts</center></h3>")
        sb.Append("<br />")
        Dim arrNoSumColumns As String = ""
        ' Columns are matched with Contains on this comma-separated string, which is a substring
        ' test. Any upper-cased column name found anywhere in the text, even part of an entry, is
        ' included.
        arrNoSumColumns = "ROWID,CTRLCODE,CTRLDESC,ACCTGROUP,ACCTTYPE,PARENTCODE,PARENTDESC"
        Dim arrRightAlign As String = ""
        arrRightAlign = "ROWID,OPENAMNT"
        sb.Append("<p class='ex1'>")
        sb.Append("<table width='100%' align='center' border='1px' cellpadding='5' cellspacing='0' ")
        sb.Append("style='border: solid 1px blue; font-size: x-small;'>")
        sb.Append("<tr align='center' valign='top'>")
        For iCtr As Integer = 0 To FindGrid.Columns.Count - 1
            ' Header cells are written only for included columns, in grid order, so header and
            ' body cells line up column for column.
            If arrNoSumColumns.Contains(FindGrid.Columns(iCtr).Name.ToUpper) Then
                sb.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                sb.Append(FindGrid.Columns(iCtr).HeaderText)
                sb.Append("</td>")
            End If
        Next
        sb.Append("</tr>")
        ' Every row in FindGrid.Rows is written, which means the rows of the current filtered
        ' result in grid order.
        For iCtr As Integer = 0 To FindGrid.Rows.Count - 1
            sb.Append("<tr align='left' valign='top'>")
            For jCtr As Integer = 0 To FindGrid.Columns.Count - 1
                If arrNoSumColumns.Contains(FindGrid.Columns(jCtr).Name.ToUpper) Then
                    ' Columns named in arrRightAlign are right-aligned, and their values are
                    ' appended as they stand. All other included columns are left-aligned and
                    ' HTML-encoded.
                    If arrRightAlign.Contains(FindGrid.Columns(jCtr).Name.ToUpper) Then
                        sb.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
                        ' A null or blank cell gets a non-breaking space so its bordered cell
                        ' still renders at full size.
                        If IsDBNull(FindGrid.Rows(iCtr).Cells(jCtr).Value) Then
                            sb.Append("&nbsp")
                        ElseIf Len(Trim(FindGrid.Rows(iCtr).Cells(jCtr).Value)) <= 0 Then
                            sb.Append("&nbsp")
                        Else
                            sb.Append(FindGrid.Rows(iCtr).Cells(jCtr).Value)
                        End If
                        sb.Append("</td>")
                    Else
                        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(FindGrid.Rows(iCtr).Cells(jCtr).Value) Then
                            sb.Append("&nbsp")
                        ElseIf Len(Trim(FindGrid.Rows(iCtr).Cells(jCtr).Value)) <= 0 Then
                            sb.Append("&nbsp")
                        Else
                            sb.Append(System.Net.WebUtility.HtmlEncode(CStr(FindGrid.Rows(iCtr).Cells(jCtr).Value)))
                        End If
                        sb.Append("</td>")
                    End If
                End If
            Next
            sb.Append("</tr>")
        Next
        sb.Append("</table>")
        sb.Append("</p>")
        sb.Append("</body>")
        sb.Append("</html>")
        Return sb.ToString
    End Function

End Class
