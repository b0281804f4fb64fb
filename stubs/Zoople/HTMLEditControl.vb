'Stands in for Zoople's HTMLEditControl: the document's HTML is edited as plain text in a text box; Document.Body gives
'it as InnerHtml (and InnerText, the HTML without its tags). The editor's other settings are kept as they are set.
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Namespace Zoople
    Public Class HTMLEditControl
        Inherits UserControl

        Private ReadOnly _box As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both}

        Public Sub New()
            Controls.Add(_box)
            Document = New HtmlDocumentStandIn(_box)
        End Sub

        Public ReadOnly Property Document As HtmlDocumentStandIn
        Public ReadOnly Property CodeEditor As New CodeEditorSettings
        Public Property AcceptsReturn As Boolean
        Public Property BaseURL As String
        Public Property CleanMSWordHTMLOnPaste As Boolean
        Public Property CSSText As String
        Public Property DocumentHTML As String
            Get
                Return _box.Text
            End Get
            Set(value As String)
                _box.Text = If(value, "")
            End Set
        End Property
        Public Property EnableInlineSpelling As Boolean
        Public Property FontSizesList As String
        Public Property FontsList As String
        Public Property HiddenButtons As String
        Public Property ImageStorageLocation As String
        Public Property InCodeView As Boolean
        Public Property IndentAmount As Integer
        Public Property IndentsUseBlockuote As Boolean
        Public Property LanguageFile As String
        Public Property LicenceActivationKey As String
        Public Property LicenceKey As String
        Public Property LicenceKeyInlineSpelling As String
        Public Property ToolstripImageScalingSize As Size
        Public Property UseParagraphAsDefault As Boolean
    End Class

    Public Class CodeEditorSettings
        Public Property Enabled As Boolean
        Public Property Locked As Boolean
        Public Property TabWidth As Integer
        Public Property WordWrap As Boolean
    End Class

    Public Class HtmlDocumentStandIn
        Public ReadOnly Property Body As HtmlBodyStandIn
        Friend Sub New(box As TextBox)
            Body = New HtmlBodyStandIn(box)
        End Sub
    End Class

    Public Class HtmlBodyStandIn
        Private ReadOnly _box As TextBox
        Friend Sub New(box As TextBox)
            _box = box
        End Sub

        Public Property InnerHtml As String
            Get
                Return _box.Text
            End Get
            Set(value As String)
                _box.Text = If(value, "")
            End Set
        End Property

        Public Property InnerText As String
            Get
                Return Regex.Replace(_box.Text, "<[^>]*>", "")
            End Get
            Set(value As String)
                _box.Text = System.Net.WebUtility.HtmlEncode(If(value, ""))
            End Set
        End Property
    End Class
End Namespace
