' Stand-in for the mshtml interop (not served here): the HTML DOM interfaces the program reads from
' WebBrowser.Document.DomDocument. No class implements them here (Mono's WebBrowser has no MSHTML DOM).
Imports System.Collections

Namespace mshtml

    Public Interface IHTMLDocument
    End Interface

    Public Interface IHTMLDocument2
        Inherits IHTMLDocument
        ReadOnly Property body As IHTMLElement
        ReadOnly Property all As IHTMLElementCollection
    End Interface

    Public Interface IHTMLElementCollection
        Inherits IEnumerable
    End Interface

    Public Interface IHTMLElement
        Property innerHTML As String
    End Interface

    Public Interface IHTMLElement2
        Function createControlRange() As Object
    End Interface

    Public Interface IHTMLControlElement
    End Interface

    Public Interface IHTMLControlRange
        Sub add(item As IHTMLControlElement)
        Function execCommand(cmdID As String, Optional showUI As Boolean = False, Optional value As Object = Nothing) As Boolean
    End Interface

End Namespace
