Module modWindows

    ''' <summary>
    ''' Saves the form's normal position and size under AppName and the form's name
    ''' </summary>
    Public Sub SaveWindowPos(AppName As String, frm As Form)
        Dim r As Rectangle = If(frm.WindowState = FormWindowState.Normal, frm.Bounds, frm.RestoreBounds)
        SaveSetting(AppName, frm.Name, "Left", r.Left)
        SaveSetting(AppName, frm.Name, "Top", r.Top)
        SaveSetting(AppName, frm.Name, "Width", r.Width)
        SaveSetting(AppName, frm.Name, "Height", r.Height)
    End Sub

    ''' <summary>
    ''' Puts back the position and size that SaveWindowPos saved; with nothing saved the form stays as designed
    ''' </summary>
    Public Sub GetWindowPos(AppName As String, frm As Form)
        Dim Width As Integer = Val(GetSetting(AppName, frm.Name, "Width", "0"))
        If Width = 0 Then Exit Sub
        frm.StartPosition = FormStartPosition.Manual
        frm.Bounds = New Rectangle(Val(GetSetting(AppName, frm.Name, "Left", "0")), Val(GetSetting(AppName, frm.Name, "Top", "0")),
                                   Width, Val(GetSetting(AppName, frm.Name, "Height", "0")))
    End Sub

    ''' <summary>
    ''' Shows an error message box with Msg, when it is not empty, and the exception's message
    ''' </summary>
    Public Sub ErrorMsg(Msg As String, ex As Exception)
        If Msg <> "" Then Msg &= vbCrLf & vbCrLf
        MessageBox.Show(Msg & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

End Module
