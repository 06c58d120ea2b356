Imports fsButton

Partial Class frmQuestionEditor
    Inherits System.Windows.Forms.Form

    Friend WithEvents FirstButton As SkinButton
    Friend WithEvents PreviousButton As SkinButton
    Friend WithEvents NextButton As SkinButton
    Friend WithEvents LastButton As SkinButton
    Friend WithEvents FindButton As SkinButton
    Friend WithEvents FindPanel As System.Windows.Forms.Panel
    Friend WithEvents btnSearch As SkinButton
    Friend WithEvents richTextBoxEx1 As QuestionBank.RichTextBoxEx
    Friend WithEvents tmrImage As System.Windows.Forms.Timer
    Friend WithEvents QuestionTypeComboBox As SkinComboBox
    Friend WithEvents SimpleTabControl1 As Boot.UI.SimpleTabControl
    Friend WithEvents SimpleTabPage1 As Boot.UI.SimpleTabPage
    Friend WithEvents SimpleTabPage4 As Boot.UI.SimpleTabPage
    Friend WithEvents SimpleTabPage5 As Boot.UI.SimpleTabPage
    Friend WithEvents TB_General As Boot.UI.SimpleTabPage
    Friend WithEvents TB_Font As Boot.UI.SimpleTabPage
    Friend WithEvents RTB_1 As SkinButton
    Friend WithEvents RTB_3 As SkinButton
    Friend WithEvents RTB_4 As SkinButton
    Friend WithEvents RTB_5 As SkinButton
    Friend WithEvents RTB_7 As SkinButton
    Friend WithEvents RTB_8 As SkinButton
    Friend WithEvents RTB_6 As SkinButton
    Friend WithEvents RTB_10 As SkinButton
    Friend WithEvents RTB_9 As SkinButton
    Friend WithEvents RTB_12 As SkinButton
    Friend WithEvents RTB_13 As SkinButton
    Friend WithEvents RTB_11 As SkinButton
    Friend WithEvents RTB_14 As SkinButton
    Friend WithEvents RTB_16 As SkinButton
    Friend WithEvents RTB_15 As SkinButton
    Friend WithEvents RTB_17 As SkinButton
    Friend WithEvents RTB_19 As SkinButton
    Friend WithEvents RTB_18 As SkinButton
    Friend WithEvents RTB_21 As SkinButton
    Friend WithEvents RTB_20 As SkinButton
    Friend WithEvents RTB_23 As SkinButton
    Friend WithEvents RTB_22 As SkinButton
    Friend WithEvents RTB_25 As SkinButton
    Friend WithEvents RTB_24 As SkinButton
    Friend WithEvents RTB_27 As SkinButton
    Friend WithEvents RTB_26 As SkinButton
    Friend WithEvents RTB_30 As SkinButton
    Friend WithEvents RTB_31 As SkinButton
    Friend WithEvents RTB_29 As SkinButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents RTB_32 As SkinButton
    Friend WithEvents cmbFontName As SkinComboBox
    Friend WithEvents cmbFontSize As SkinComboBox
    Friend WithEvents RTB_33 As SkinButton
    Friend WithEvents RTB_34 As SkinButton
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnu1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnu11 As System.Windows.Forms.MenuItem

End Class
