' Stand-in for the VB6 compatibility library's FixedLengthString
' (Microsoft.VisualBasic.Compatibility.dll), which is not on this machine: a string that always
' holds exactly the length it was made with, padded with spaces or cut.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Class FixedLengthString
        Private ReadOnly Length As Integer
        Private Text As String

        Public Sub New(ByVal MaxChars As Integer)
            Length = MaxChars
            Text = New String(ChrW(0), MaxChars)
        End Sub

        Public Property Value() As String
            Get
                Return Text
            End Get
            Set(ByVal NewValue As String)
                Text = If(NewValue, "").PadRight(Length).Substring(0, Length)
            End Set
        End Property
    End Class
End Namespace
