' Stand-in for the mshtml interop types (Microsoft.mshtml, the COM type library of Internet
' Explorer's document object model). Streetview_Image.vb (WebBrowser1_DocumentCompleted) and
' Utilities.TranslationDemogAreas.vb (Web_Exist) read WebBrowser.Document.DomDocument through them, on the
' GET_PHOTOS_WEB_WAY route only. That browser engine does not run here, so these are only the
' interfaces and members those callers name, enough for them to compile; nothing implements them.
Namespace mshtml

    Public Interface IHTMLDocument2
        ReadOnly Property body As IHTMLElement
        ReadOnly Property all As IHTMLElementCollection
    End Interface

    Public Interface IHTMLElementCollection
        Inherits IEnumerable
    End Interface

    Public Interface IHTMLElement
        ReadOnly Property innerHTML As String
    End Interface

    Public Interface IHTMLElement2
        Function createControlRange() As Object
    End Interface

    Public Interface IHTMLControlRange
        Sub add(item As IHTMLElement)
        Function execCommand(cmdID As String, showUI As Boolean, value As Object) As Boolean
    End Interface

End Namespace
