' Stand-in for iText's event handler interfaces, which the program's PdfHeaderHandler implements.
Namespace Commons.Actions

    Public Interface IEvent
    End Interface

    Public Interface IEventHandler
        Sub OnEvent(ByVal [event] As IEvent)
    End Interface

End Namespace
