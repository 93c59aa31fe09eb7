''' <summary>
''' Ths is for future Release only - Big Project Plan
''' </summary>
''' <remarks></remarks>
Public Class WebTraceListener : Inherits TraceListener
    'Public Constructors
    ''' <summary>
    ''' Das Tracelisteners from the default application configfile 
    ''' application_name.config
    ''' </summary>
    Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Das Tracelistener could be initialised with commadelimited string
    ''' </summary>
    ''' <param name="initializationData"></param>
    ''' <remarks></remarks>
    Sub New(ByVal initializationData As String)
        'Nothing here just for the skeleton
    End Sub

    ''' <summary>
    ''' Write and WriteLine discard every message, and the initialization string is ignored, so
    ''' adding this listener changes no output.
    ''' </summary>
    Public Overrides Sub Write(ByVal message As String)

    End Sub

    Public Overrides Sub WriteLine(ByVal message As String)

    End Sub
End Class
