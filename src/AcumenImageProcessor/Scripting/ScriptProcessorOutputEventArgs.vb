Namespace AcumenImageProcessor.Scripting
Friend Class ScriptProcessorOutputEventArgs
    Inherits EventArgs

    Public Enum ScriptProcessorMessageType As Integer
        ParserInformation = 0
        ParserError = 1
        ProcessingInformation = 2
        ProcessingError = 3
    End Enum

    ''' <summary>
    ''' Starts as an empty string, so a parameterless instance never returns Nothing, but the
    ''' two-argument constructor can still store Nothing.
    ''' </summary>
    Private _message As String = ""
    ''' <summary>
    ''' Unset, this holds 0, so a parameterless instance reports ParserInformation.
    ''' </summary>
    Private _messageType As ScriptProcessorMessageType

    ''' <summary>
    ''' Message to output
    ''' </summary>
    Public Property Message() As String
        Get
            Return _message
        End Get
        Set(ByVal value As String)
            _message = value
        End Set
    End Property

    ''' <summary>
    ''' Type of message
    ''' </summary>
    Public Property MessageType() As ScriptProcessorMessageType
        Get
            Return _messageType
        End Get
        Set(ByVal value As ScriptProcessorMessageType)
            _messageType = value
        End Set
    End Property

    ''' <summary>
    ''' Initializes a new instance of the <see cref="ScriptProcessorOutputEventArgs"/> class.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Initializes a new instance of the <see cref="ScriptProcessorOutputEventArgs"/> class.
    ''' </summary>
    ''' <param name="message">Message to output</param>
    ''' <param name="messageType">Message classification</param>
    Public Sub New(ByVal message As String, ByVal messageType As ScriptProcessorMessageType)
        ' Neither argument is validated, so any string and any integer cast to the enum are kept
        ' as given.
        _message = message
        _messageType = messageType
    End Sub

End Class
End Namespace
