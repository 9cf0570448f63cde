''' <summary>
''' Returns the text reversed, using Visual Basic's StrReverse.
''' </summary>
Public Class RALTENORString

    Public Shared Function ReverseString(ByVal Value As String) As String
        Return StrReverse(Value)
    End Function

End Class
