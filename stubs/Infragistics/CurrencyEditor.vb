' Stand-in for Infragistics' library: UltraCurrencyEditor, a text box whose text is read back as a
' Decimal Value kept within MinValue and MaxValue.
Imports System.ComponentModel
Imports System.Globalization

Namespace Infragistics.Win.UltraWinMaskedEdit
    Public Enum MaskMode
        Raw
    End Enum
End Namespace

Namespace Infragistics.Win.UltraWinEditors
    Public Class UltraCurrencyEditor
        Inherits TextBox
        Implements ISupportInitialize

        Private _appearance As Infragistics.Win.Appearance
        Public Property MaskClipMode As Infragistics.Win.UltraWinMaskedEdit.MaskMode
        Public Property MaskInput As String
        Public Property MinValue As Decimal = Decimal.MinValue
        Public Property MaxValue As Decimal = Decimal.MaxValue

        Public Property Appearance As Infragistics.Win.Appearance
            Get
                Return _appearance
            End Get
            Set(value As Infragistics.Win.Appearance)
                _appearance = value
                If value IsNot Nothing AndAlso Not value.ForeColor.IsEmpty Then ForeColor = value.ForeColor
            End Set
        End Property

        ' The typed amount ("$" and the culture's currency sign allowed); empty or unreadable text is MinValue.
        Public Property Value As Decimal
            Get
                Dim d As Decimal
                Dim s As String = Text.Replace("$", "").Trim()
                If Not Decimal.TryParse(s, NumberStyles.Currency, CultureInfo.CurrentCulture, d) Then d = MinValue
                Return Math.Min(MaxValue, Math.Max(MinValue, d))
            End Get
            Set(v As Decimal)
                Text = Math.Min(MaxValue, Math.Max(MinValue, v)).ToString("0.00")
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            ' Like the mask: digits and the decimal separator only.
            If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso
               e.KeyChar.ToString() <> CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            ' Show the amount as it will be read back.
            If Text.Trim() <> "" Then Value = Value
            MyBase.OnLeave(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
