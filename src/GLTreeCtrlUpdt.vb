''' <summary>
''' Adds or edits one head of account in glctrls. The caller sets ctrlcode before ShowDialog:
''' a blank code adds a new detail account, a filled one edits that account.
''' </summary>
Public Class GLTreeCtrlUpdt
    Private AddMode As Boolean

    Private Sub GLTreeCtrlUpdt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddMode = Len(Trim(ctrlcode.Text)) = 0
        acctstatus.SelectedIndex = 0
        If AddMode Then Exit Sub
        ' An existing account keeps its code.
        ctrlcode.ReadOnly = True
        Dim dt As DataTable = getdata(dsnCompType, dsnCompStr, _
            "select ctrldesc,acctgroup,accttype,parentcode,inactive from glctrls where ctrlcode=@p0", Trim(ctrlcode.Text))
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                ctrldesc.Text = .Item("ctrldesc").ToString
                acctgroup.Text = .Item("acctgroup").ToString
                accttype.Text = .Item("accttype").ToString
                parentcode.Text = .Item("parentcode").ToString
                acctstatus.SelectedIndex = If(Val(.Item("inactive").ToString) >= 1, 1, 0)
            End With
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Len(Trim(ctrlcode.Text)) = 0 Then
            MsgBox("Code is required")
            Exit Sub
        End If
        If Len(Trim(ctrldesc.Text)) = 0 Then
            MsgBox("Description is required")
            Exit Sub
        End If
        Dim values() As Object = {Trim(ctrldesc.Text), Trim(acctgroup.Text), Trim(accttype.Text), _
            Trim(parentcode.Text), acctstatus.SelectedIndex, Trim(ctrlcode.Text)}
        If AddMode Then
            If getdata(dsnCompType, dsnCompStr, "select ctrlcode from glctrls where ctrlcode=@p0", Trim(ctrlcode.Text)).Rows.Count > 0 Then
                MsgBox("Code " & Trim(ctrlcode.Text) & " already exists")
                Exit Sub
            End If
            ' A new account is a detail account that is not cancelled, so the list shows it.
            execdata(dsnCompType, dsnCompStr, "insert into glctrls (ctrldesc,acctgroup,accttype,parentcode,inactive,ctrlcode,ctrldetl,iscancel) " & _
                "values (@p0,@p1,@p2,@p3,@p4,@p5,1,0)", values)
        Else
            execdata(dsnCompType, dsnCompStr, "update glctrls set ctrldesc=@p0,acctgroup=@p1,accttype=@p2,parentcode=@p3,inactive=@p4 " & _
                "where ctrlcode=@p5", values)
        End If
        Me.Close()
    End Sub

    Private Sub cmdExt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub
End Class
