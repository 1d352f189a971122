''' <summary>
''' On-screen keyboard for a new password: the AlphaPad keyboard plus radio buttons that pick the
''' login level whose password is replaced; Enter stores it in Password(), saves the user INI and
''' closes.
''' </summary>
Public Class AlphaPad_ChangePass

    Private Sub AlphaPad_ChangePass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Captions of the current language (Load_Language); the keyboard's own are set by AlphaPad...
        rdMaster.Text = Alpha_rd_Master
        rdSetup.Text = Alpha_rd_Setup
        rdOperator.Text = Alpha_rd_Operator
    End Sub

    ''' <summary>
    ''' Password(0) is Master, 1 Setup and 2 Operator. An empty password is refused, since
    ''' ReadUserINI cannot read one back.
    ''' </summary>
    Protected Overrides Sub btnEnter_Click(sender As Object, e As EventArgs)
        Dim Level As Integer
        Dim Level_Name As String

        If rdMaster.Checked Then
            Level = 0
            Level_Name = "Master"
        ElseIf rdSetup.Checked Then
            Level = 1
            Level_Name = "Setup"
        ElseIf rdOperator.Checked Then
            Level = 2
            Level_Name = "Operator"
        Else
            MessageBox.Show("Select the password to change: " & Alpha_rd_Master & ", " & Alpha_rd_Setup & " or " & Alpha_rd_Operator, "Change Password", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Me.txtEntry.Text.Trim = "" Then
            MessageBox.Show("Invalid password, please enter a new password", "Change Password", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Password(Level) = Me.txtEntry.Text
        WriteUserINI()

        Write_Monitor_Window(Level_Name & " password changed")
        Write_Log(Level_Name & " password changed")

        Me.Close()
    End Sub
End Class
