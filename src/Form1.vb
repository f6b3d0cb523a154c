''' <summary>
''' A form that drives functions imported from TRIXI.dll: it connects to an address, writes and
''' reads string variables by numeric ID, and reports whether the link is online. Button1 connects
''' using the address in TextBox1. Button2 and Button3 both take their variable ID from TextBox2:
''' Button2 writes TextBox3's text and Button3 shows the value it reads. Button4 writes the current
''' IsOnline state into Label4.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' These Declare statements name no character set, so VB marshals their String arguments and
    ''' results as ANSI.
    ''' </summary>
    Private Declare Function Connect Lib "TRIXI.dll" (ByVal IP As String, ByVal Port As Integer) As Boolean
    Private Declare Function Disconnect Lib "TRIXI.dll" () As Boolean
    Private Declare Function IsOnline Lib "TRIXI.dll" () As Boolean

    Private Declare Function WriteString Lib "TRIXI.dll" (ByVal VariableID As Integer, ByVal Value As String) As Integer
    Private Declare Function WriteInteger Lib "TRIXI.dll" (ByVal VariableID As Integer, ByVal Value As Integer) As Integer
    Private Declare Function WriteFloat Lib "TRIXI.dll" (ByVal VariableID As Integer, ByVal Value As Double) As Integer
    Private Declare Function WriteBoolean Lib "TRIXI.dll" (ByVal VariableID As Integer, ByVal Value As Boolean) As Integer

    Private Declare Function ReadString Lib "TRIXI.dll" (ByVal VariableID As Integer) As String
    Private Declare Function ReadInteger Lib "TRIXI.dll" (ByVal VariableID As Integer) As Integer
    Private Declare Function ReadFloat Lib "TRIXI.dll" (ByVal VariableID As Integer) As Double
    Private Declare Function ReadBoolean Lib "TRIXI.dll" (ByVal VariableID As Integer) As Boolean

    Private Declare Function RunScript Lib "TRIXI.dll" (ByVal ScriptID As Integer) As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The port is always 82, and only the address comes from the form.
        If (Connect(TextBox1.Text, 82)) Then
            MessageBox.Show("Connected")
        Else
            MessageBox.Show("Connection failed")
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' CInt rounds decimals to even, so "12.5" writes variable 12.
        If (IsNumeric(TextBox2.Text)) Then
            ' IsNumeric accepts "3000000000", but CInt then throws OverflowException because the
            ' value exceeds Integer range.
            WriteString(CInt(TextBox2.Text), TextBox3.Text)
        Else
            MessageBox.Show("Invalid variable ID")
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If (IsNumeric(TextBox2.Text)) Then
            MessageBox.Show(ReadString(CInt(TextBox2.Text)))
        Else
            MessageBox.Show("Invalid variable ID")
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' The status is checked only when Button4 is clicked, so Label4 can show an old state.
        If (IsOnline()) Then
            Label4.Text = "Online"
        Else
            Label4.Text = "Offline"
        End If

    End Sub

End Class
