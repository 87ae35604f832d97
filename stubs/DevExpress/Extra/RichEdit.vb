' Stands in for DevExpress.XtraRichEdit of the DevExpress WinForms suite: the rich text editor is a RichTextBox with the
' editor's settings kept.
Namespace DevExpress.XtraRichEdit

    Public Enum RichEditViewType
        PrintLayout
        Draft
        Simple
    End Enum

    Public Class RichEditCopyPasteOptions
        Public Property MaintainDocumentSectionSettings As Boolean = True
    End Class

    Public Class RichEditFieldOptions
        Public Property UseCurrentCultureDateTimeFormat As Boolean = True
    End Class

    Public Class RichEditMailMergeOptions
        Public Property KeepLastParagraph As Boolean = True
    End Class

    Public Class RichEditControlOptions
        Public ReadOnly Property CopyPaste As New RichEditCopyPasteOptions
        Public ReadOnly Property Fields As New RichEditFieldOptions
        Public ReadOnly Property MailMerge As New RichEditMailMergeOptions
    End Class

    Public Class RichEditControl
        Inherits RichTextBox

        ''' <summary>
        ''' Only stored. DevExpress lays the document out differently in each view.
        ''' </summary>
        Public Property ActiveViewType As RichEditViewType = RichEditViewType.PrintLayout
        Public Property EnableToolTips As Boolean
        Public Property MenuManager As DevExpress.Utils.Menu.IDXMenuManager
        Public ReadOnly Property Options As New RichEditControlOptions
    End Class

End Namespace
