''' <summary>
''' Base of the framework's exceptions: the class and method that raised it travel with the
''' message and the inner exception.
''' </summary>
Public Class RALTENORApplicationException
    Inherits ApplicationException

    Private mstrClassName As String = String.Empty
    Private mstrMethodName As String = String.Empty

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub

    Public Sub New(ByVal Message As String, ByVal innerException As Exception)
        MyBase.New(Message, innerException)
    End Sub

    Public Property ClassName() As String
        Get
            Return mstrClassName
        End Get
        Set(ByVal Value As String)
            mstrClassName = Value
        End Set
    End Property

    Public Property MethodName() As String
        Get
            Return mstrMethodName
        End Get
        Set(ByVal Value As String)
            mstrMethodName = Value
        End Set
    End Property

End Class
