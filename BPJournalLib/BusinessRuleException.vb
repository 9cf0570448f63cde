''' <summary>
''' Exception for rule violations, marked serializable; its three constructors pass straight to
''' ApplicationException, and MessageForWebDisplay swaps each Environment.NewLine in the message for
''' an HTML line-break tag.
''' </summary>
<Serializable()> Public Class BusinessRuleException
    Inherits System.ApplicationException

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Msg As String)
        MyBase.New(Msg)
    End Sub

    Public Sub New(ByVal Msg As String, ByVal ex As Exception)
        MyBase.New(Msg, ex)
    End Sub

    Public ReadOnly Property MessageForWebDisplay() As String
        Get
            Return Message.Replace(Environment.NewLine, "<br>")
        End Get
    End Property
End Class
