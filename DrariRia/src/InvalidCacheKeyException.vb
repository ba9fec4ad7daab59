''' <summary>
''' An exception that carries only a message and adds no fields.
''' </summary>
Public Class InvalidCacheKeyException
	Inherits Exception

	''' <summary>
	''' Constructor method
	''' </summary>
	Public Sub New()
		MyBase.New
	End Sub

	''' <summary>
	''' Constructor method with overriden error message
	''' </summary>
	''' <param name="message">The error message</param>
	Public Sub New(ByVal message As String)
		MyBase.New(message)
	End Sub
End Class
