' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString (the VB6 compatibility
' library is not on this machine): a string of a fixed number of characters.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Class FixedLengthString
        Private ReadOnly _length As Integer
        Private _value As String

        Public Sub New(ByVal maxChars As Integer)
            _length = maxChars
            _value = New String(ChrW(0), maxChars)
        End Sub

        ''' <summary>
        ''' A longer value is cut, a shorter one padded with spaces.
        ''' </summary>
        Public Property Value As String
            Get
                Return _value
            End Get
            Set(ByVal value As String)
                _value = If(value, String.Empty).PadRight(_length).Substring(0, _length)
            End Set
        End Property
    End Class
End Namespace
