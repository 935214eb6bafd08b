Module modTimeClock
    'general sub to clean up the textbox control
    Public Sub HighlightText(ByVal intext As TextBox)
        ' Selecting the whole text lets the next keystroke replace it instead of adding to it.
        intext.SelectionStart = 0
        intext.SelectionLength = Len(intext.Text)
    End Sub
    Public Sub HighlightMEText(ByVal intext As MaskedTextBox)
        intext.SelectionStart = 0
        intext.SelectionLength = Len(intext.Text) + 10
    End Sub
End Module
