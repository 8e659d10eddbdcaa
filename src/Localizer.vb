''' <summary>
''' Returns either a Japanese or an English string according to the shared modeJP flag, which starts
''' True and which FormStartUp clears for English.
''' </summary>
Public Class Localizer

    Public Shared modeJP As Boolean = True

    Public Shared Function Localize(ByVal jstr As String, ByVal estr As String) As String
        If modeJP Then
            Return jstr
        Else
            Return estr
        End If
    End Function

    Private Function toTF(ByVal i As Integer) As Boolean
        If i = 0 Then Return False Else Return True
    End Function

End Class
