''' <summary>
''' Keeps the card-number box in dash-separated groups of four by polling it on a timer. On each
''' tick the text is stripped of spaces and dashes and regrouped, then written back with the caret
''' moved to the end.
''' </summary>
Public Class frmqCheckID

    Private Sub btnIdGetqCheckID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIdGetqCheckID.Click

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Runs on every tick, so the number is regrouped continuously while typing. Text already
        ' grouped is left alone, so a caret or selection placed in it stays.
        If txtIdCCN.Text = FormatCreditCard(txtIdCCN.Text) Then Exit Sub
        txtIdCCN.Text = FormatCreditCard(txtIdCCN.Text)
        ' Puts the caret after the last character so typing continues at the end of the regrouped
        ' number.
        txtIdCCN.Select(txtIdCCN.Text.Length, 0)
    End Sub

    Private Function StripInvalidCharsFromCreditCardNumber(ByVal cardNumber As String)
        ' Only spaces and dashes are removed, so letters or other characters pass through and get
        ' grouped like digits.
        Return Replace(Replace(cardNumber, " ", ""), "-", "")
    End Function

    Function FormatCreditCard(ByVal text As String) As String

        text = StripInvalidCharsFromCreditCardNumber(text)
        Dim result As String = ""

        ' Empty input returns Nothing, which VB compares equal to an empty Text, so the timer
        ' leaves an empty box alone.
        If Len(text) = 0 Then Exit Function
        For i As Integer = 0 To text.Length - 1

            ' Dashes go only before positions 4, 8 and 12, so "12345678901234567" becomes
            ' "1234-5678-9012-34567", with the last group taking any extra digits.
            If i = 4 Or i = 8 Or i = 12 Then
                result = result & "-" & text.Substring(i, 1)
            Else
                result = result & text.Substring(i, 1)
            End If

        Next
        Return result

    End Function

    Private Sub LabelId23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelId23.Click

    End Sub

    Private Sub pnlIdPayInfo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlIdPayInfo.Paint

    End Sub

    Private Sub frmqCheckID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub txtIdCardFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIdCardFirstName.TextChanged

    End Sub
End Class
