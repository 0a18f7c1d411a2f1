''' <summary>
''' Reads a scanned box ID and passes it to the shared main form for printing. On Enter, input of
''' exactly four characters is sent at once, shorter input is rejected and cleared, and longer input
''' can be cut to its first four characters. The config button only sets the main form's print type
''' to "box". Both paths use the shared mainFrm, which must be set before this form is used.
''' </summary>
Public Class boxScan
    Private Sub boxScan_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        TextBox1.Focus()
    End Sub
    Private Sub boxScan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    Sub doSendPrint()
        Me.DialogResult = DialogResult.OK
        'call main form and print 
        mainFrm.Visible = True
        mainFrm.Show()
        mainFrm.Focus()
        mainFrm.boxNumber.Text = TextBox1.Text
        ' Keeps the ID in the shared module after the text box is cleared below.
        boxScanCode = TextBox1.Text
        ' The print starts before setPrintType("doc"), so it runs under whatever print type was
        ' set earlier.
        mainFrm.startBoxScanPrint()
        mainFrm.setPrintType("doc")
        TextBox1.Text = ""
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only exactly four characters is taken as a box ID, so "1234" prints directly.
            If TextBox1.Text.Length = 4 Then
                doSendPrint()
            ElseIf TextBox1.Text.Length < 4 Then
                MsgBox("The box ID doesn't appear to be a valid BRIDATOR Box ID.", MsgBoxStyle.Exclamation, Me.Text)
                TextBox1.Text = ""
            ElseIf TextBox1.Text.Length > 4 Then

                ' For example, "1234ABCD" offers box 1234. Yes trims the input to those four
                ' characters and prints, and No clears the input.
                If MsgBox("Did you accidently scan a document instead of a box?" & vbCr & vbCr & "Would you like to use the automatically detected box #" & Strings.Left(TextBox1.Text, 4) & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                    TextBox1.Text = Strings.Left(TextBox1.Text, 4)
                    doSendPrint()
                Else
                    TextBox1.Text = ""
                End If

            End If
        End If
    End Sub

    Private Sub printConfigButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printConfigButton.Click
        Me.DialogResult = DialogResult.OK
        'call main form
        mainFrm.Visible = True
        mainFrm.Show()
        mainFrm.Focus()
        ' Unlike doSendPrint, this starts no print and passes no box ID.
        mainFrm.setPrintType("box")
    End Sub
End Class
