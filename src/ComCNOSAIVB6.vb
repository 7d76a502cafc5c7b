''' <summary>
''' Session with the controller through the older WinNBI: the same link, spoken at version 1.
''' </summary>
Public Class ComCNOSAIVB6
    Inherits ComCNOsai

    Public Sub New(ByVal szAddress As String, ByVal bIsDebug As Boolean)
        MyBase.New(szAddress, bIsDebug, 1)
    End Sub

End Class
