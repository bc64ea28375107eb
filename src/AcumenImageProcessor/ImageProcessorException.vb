' Defines one exception type for image and script processing errors, with constructors for no
' message, a message, a wrapped inner exception, or serialized data.
Imports System

#Region " Namespace DalvoRix.AcumenImageProcessor "

Namespace AcumenImageProcessor

#Region " Class ImageProcessorException "

  ''' <summary>
  ''' Exception for errors in the image or script processor.
  ''' </summary>
  <Serializable()>
  Public Class ImageProcessorException
    : Inherits Exception

    Public Sub New()
    End Sub

    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal innerException As Exception)
      MyBase.New(message, innerException)
    End Sub

    ''' <summary>
    ''' Along with the Serializable attribute, this constructor lets a serialized instance be
    ''' rebuilt, with the base class restoring the message and inner exception.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
    End Sub

  End Class

#End Region ' Class ImageProcessorException

End Namespace

#End Region ' Namespace DalvoRix.AcumenImageProcessor
