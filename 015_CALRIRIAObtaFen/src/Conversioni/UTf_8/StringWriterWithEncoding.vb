' A StringWriter whose reported Encoding can be set and defaults to UTF-8, so writers such as
' XmlWriter declare that encoding instead of UTF-16.
Imports System.IO
Namespace Conversioni.UTf_8
Public NotInheritable Class StringWriterWithEncoding
    Inherits StringWriter
    Private ReadOnly m_encoding As Text.Encoding

    Public Sub New()
        Me.New(System.Text.Encoding.UTF8)
    End Sub

    Public Sub New(ByVal encoding As Text.Encoding)
        m_encoding = encoding
    End Sub

    Public Overrides ReadOnly Property Encoding() As Text.Encoding
        Get
            Return m_encoding
        End Get
    End Property

End Class
End Namespace
