Partial Class frmQuestionEditor
    Inherits System.Windows.Forms.Form

    Friend WithEvents RTB_35 As SkinButton
    Friend WithEvents lstBlankQNos As System.Windows.Forms.ListBox
    Friend WithEvents btnChapterQuestions As SkinButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRichAnswer As RichTextBoxEx
    Friend WithEvents ctm_ShortCuts As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuEquationEditor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClipArt As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImageFromFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImageEditor As System.Windows.Forms.MenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TopicComboBox As SkinComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents QuestionPriorityComboBox As SkinComboBox
    Friend WithEvents MultiplePanel As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DRichTextBoxEx As RichTextBoxEx
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CRichTextBoxEx As RichTextBoxEx
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents BRichTextBoxEx As RichTextBoxEx
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ARichTextBoxEx As RichTextBoxEx
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents AnswerComboBox As SkinComboBox
    Friend WithEvents NormalPanel As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ManageQuestionTypeButton As VistaButton
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
End Class
