' Runs the application's main window. On load it fills the screen's working area, styles the tool
' strip, writes the stored school logo out as a JPEG file and starts a font helper if one is
' present. Its buttons, tool-strip items and menu items open the other forms, mostly as single
' modeless instances found by name in Application.OpenForms. Settings, users and restore are gated
' on the shared login name being "Admin", and question entry and selection are gated on shared
' permission flags. The nested SchoolLogoBinder limits which types the logo bytes may deserialize
' to, and closing this window ends the whole process.
Imports System
Imports System.Security
Imports System.Reflection
Imports Microsoft.VisualBasic
Imports System.IO
Partial Public Class MainScreen
    Inherits SkinForm
    Private myCurrentForm As String
    Dim Back As Boolean = False
#Region "Properties"
    Protected gradiantStep As Single = 1
    Private brushSize As System.Drawing.Rectangle
#End Region

    ''' <summary>
    ''' InitializeComponent must run before AddHandler, because tmr_Animation is created by the
    ''' designer code and would still be Nothing before it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        AddHandler tmr_Animation.Tick, AddressOf tmr_Animation_Tick
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked item's Key and opens each form modally with ShowDialog, so this
    ''' screen is blocked until that form closes. Unlike the button handlers, it does no open-form
    ''' check and no permission check. The "Output" key and any unlisted key do nothing.
    ''' </summary>
    Private Sub ListBar1_ItemClicked(ByVal sender As Object, ByVal e As NETXP.Controls.Bars.ItemClickedEventArgs)
        Select Case e.Item.Key
            Case "Setup"

                Dim objfrmSetup As New frmSetup
                objfrmSetup.ShowDialog()
            Case "Input"
                ' The editor is kept in the shared myEditor variable, the same one the Input
                ' button and tool-strip handlers assign.
                myEditor = New frmQuestionEditor
                myEditor.ShowDialog()
            Case "Process"
                Dim objfrmQSelection As New frmQSelection
                objfrmQSelection.ShowDialog()
            Case "Output"

        End Select
    End Sub
    ''' <summary>The animation timer is never started; its ticks have nothing to do.</summary>
    Private Sub tmr_Animation_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' End stops the process at once, so every other open form goes down with the main screen.
    ''' </summary>
    Private Sub MainScreen_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        End
    End Sub
    Private Sub MainScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Renderer As BaseRender
        Dim myScreenWidth As Integer = My.Computer.Screen.WorkingArea.Width
        ' The form takes the working area rather than the full screen, so a taskbar is not
        ' covered. For example, a 1366x768 screen with a 40-pixel taskbar gives a 1366x728 form.
        Me.Size = New System.Drawing.Size(myScreenWidth, My.Computer.Screen.WorkingArea.Height)
        Renderer = New BaseRender
        toolStrip1.Renderer = Renderer
        ' The same renderer instance that now draws the strip is then asked to set its background.
        Renderer.ToolStrip_Background(toolStrip1)
        ' Backup, restore and import questions are reached only through these buttons, which the designer
        ' hides; they are shown in one column in front of the picture.
        BackUpButton.Visible = True : RestoreButton.Visible = True : ImportQuestionsButton.Visible = True
        RestoreButton.Left = BackUpButton.Left : PictureBox1.SendToBack()

        ' One Try covers both the logo export and the font helper launch. A failure while reading
        ' or saving the logo also skips the Fonts.exe launch. Loading still completes after the
        ' message.
        Try

            Dim objSch As School_InfoClass_Properties
            ' GetSchool may return Nothing, in which case m_SchoolName is left unchanged and no
            ' logo file is written.
            objSch = School_InfoClass.GetSchool
            If Not objSch Is Nothing Then
                m_SchoolName = objSch.School_Name
                Dim sLogo As Byte()
                sLogo = objSch.Logo
                ' A Nothing array and a zero-length array are both treated as "no logo".
                If Not sLogo Is Nothing Then
                    If sLogo.Length > 0 Then
                        Using ms As MemoryStream = New MemoryStream(sLogo, True)
                            Dim binaryFormatter As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                            ' The binder is set before Deserialize, so every type named in the
                            ' stream is resolved through SchoolLogoBinder.BindToType. Any other
                            ' type makes Deserialize throw, and the Catch below reports it.
                            binaryFormatter.Binder = New SchoolLogoBinder
                            Using imgOutput As Image = CType(binaryFormatter.Deserialize(ms), Image)
                                ' The file is rewritten as a JPEG on every load, whatever format
                                ' the stored image had. The Using block disposes the image once it
                                ' has been saved.
                                imgOutput.Save(Application.StartupPath & "\SchoolLogo.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                            End Using
                        End Using
                    End If
                End If
            End If


            'Setting correct font for exam rep.
            If System.IO.File.Exists(Application.StartupPath & "\Fonts.exe") Then
                ' Process.Start does not wait for the helper, so loading carries on while it runs.
                Process.Start(Application.StartupPath & "\Fonts.exe")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    ''' <summary>
    ''' Only the exact login name "Admin" passes. If a form named frmSetup is already open it is
    ''' brought forward instead of opening a second copy, a pattern that most handlers below repeat.
    ''' </summary>
    Private Sub SetUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetUpButton.Click
        If m_LoginUser = "Admin" Then
            If Application.OpenForms.Item("frmSetup") Is Nothing Then
                Dim myfrmSetup As New frmSetup
                myfrmSetup.Show()
            Else
                Application.OpenForms.Item("frmSetup").BringToFront()
            End If
        Else
            MessageBox.Show("Please login as admin", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    ''' <summary>
    ''' When m_QuestionEntry is False the click does nothing and shows no message, unlike the
    ''' admin-gated handlers.
    ''' </summary>
    Private Sub InputButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputButton.Click
        If m_QuestionEntry Then
            If Application.OpenForms.Item("frmQuestionEditor") Is Nothing Then
                myEditor = New frmQuestionEditor
                myEditor.Show()
            Else
                Application.OpenForms.Item("frmQuestionEditor").BringToFront()
            End If
        End If

    End Sub

    Private Sub ProcessButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessButton.Click

        ' The menu appears 20 pixels down from the button's top-left corner. Its Manual and Auto
        ' items are handled further down.
        ContextMenuStrip1.Show(ProcessButton, New Point(0, 20))

    End Sub

    Private Sub UsersButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsersButton.Click

        If m_LoginUser = "Admin" Then
            If Application.OpenForms.Item("UsersForm") Is Nothing Then
                Dim obj As New UsersForm
                obj.Show()
            Else
                Application.OpenForms.Item("UsersForm").BringToFront()
            End If
        Else
            MessageBox.Show("Please login as admin", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' No permission check applies here; any logged-in user can open the questions move form.
    ''' </summary>
    Private Sub QMoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QMoveButton.Click
        If Application.OpenForms.Item("QuestionsMoveForm") Is Nothing Then
            Dim obj As New QuestionsMoveForm
            obj.Show()
        Else
            Application.OpenForms.Item("QuestionsMoveForm").BringToFront()
        End If
    End Sub

    Private Sub PrevPapersButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrevPapersButton.Click
        If Application.OpenForms.Item("frmPreviousPapers") Is Nothing Then
            Dim obj As New frmPreviousPapers
            obj.Show()
        Else
            Application.OpenForms.Item("frmPreviousPapers").BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' Only a width of exactly 1024 restores the other open forms to Normal; any other width
    ''' minimizes them. Load sizes this form to the working-area width, so on a 1280-wide screen
    ''' every other open form is minimized whenever the size changes. The main screen is skipped by
    ''' its Name.
    ''' </summary>
    Private Sub MainScreen_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Dim ScreenWidth As Single = Me.Width
        For Each f As Form In Application.OpenForms
            If ScreenWidth = 1024 Then
                If f.Name <> "MainScreen" Then
                    f.WindowState = FormWindowState.Normal
                End If
            Else
                If f.Name <> "MainScreen" Then
                    f.WindowState = FormWindowState.Minimized
                End If
            End If
        Next

    End Sub

    Private Sub ImportQuestionsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportQuestionsButton.Click
        If Application.OpenForms.Item("QuestionsImportForm") Is Nothing Then
            ' The My.Forms default instance is used, so a new one is created on access if the
            ' earlier one was closed.
            My.Forms.QuestionsImportForm.Show()
        Else
            Application.OpenForms.Item("QuestionsImportForm").BringToFront()
        End If

    End Sub

    Private Sub BackUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackUpButton.Click
        ' No permission or open-form check applies. Reusing the default instance means repeated
        ' clicks show the same form rather than new copies.
        My.Forms.BackUpForm.Show()
    End Sub

    Private Sub RestoreButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreButton.Click
        If m_LoginUser = "Admin" Then
            If Application.OpenForms.Item("RestoreForm") Is Nothing Then
                My.Forms.RestoreForm.Show()
            Else
                Application.OpenForms.Item("RestoreForm").BringToFront()
            End If
        Else
            MessageBox.Show("Please login as admin", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' A missing Help.exe is ignored silently, whereas the help tool-strip button reports a missing
    ''' file.
    ''' </summary>
    Private Sub HelpsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpsButton.Click
        If System.IO.File.Exists(Application.StartupPath & "\Help\Help.exe") Then
            Process.Start(Application.StartupPath & "\Help\Help.exe")
        End If
    End Sub

    ''' <summary>
    ''' Gated on m_QuestionPrepare, with no message when it is False. It opens or raises the single
    ''' manual question-selection form.
    ''' </summary>
    Private Sub ManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualToolStripMenuItem.Click
        If m_QuestionPrepare Then
            If Application.OpenForms.Item("frmQSelection") Is Nothing Then
                Dim objfrmQSelection As New frmQSelection
                objfrmQSelection.Show()
            Else
                Application.OpenForms.Item("frmQSelection").BringToFront()
            End If
        End If

    End Sub

    ''' <summary>
    ''' It is the automatic counterpart of the manual item: it opens or raises frmQSelectionAuto
    ''' under the same m_QuestionPrepare gate.
    ''' </summary>
    Private Sub AutoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoToolStripMenuItem.Click
        If m_QuestionPrepare Then
            If Application.OpenForms.Item("frmQSelectionAuto") Is Nothing Then
                Dim objfrmQSelection As New frmQSelectionAuto
                objfrmQSelection.Show()
            Else
                Application.OpenForms.Item("frmQSelectionAuto").BringToFront()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Behaves exactly like InputButton_Click, so both controls share the same single editor form.
    ''' </summary>
    Private Sub InputToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputToolStripButton.Click
        If m_QuestionEntry Then
            If Application.OpenForms.Item("frmQuestionEditor") Is Nothing Then
                myEditor = New frmQuestionEditor
                myEditor.Show()
            Else
                Application.OpenForms.Item("frmQuestionEditor").BringToFront()
            End If
        End If
    End Sub

    ''' <summary>
    ''' It is a second Manual menu item with the same behavior as ManualToolStripMenuItem_Click.
    ''' </summary>
    Private Sub ManualToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualToolStripMenuItem1.Click
        If m_QuestionPrepare Then
            If Application.OpenForms.Item("frmQSelection") Is Nothing Then
                Dim objfrmQSelection As New frmQSelection
                objfrmQSelection.Show()
            Else
                Application.OpenForms.Item("frmQSelection").BringToFront()
            End If
        End If
    End Sub

    ''' <summary>
    ''' It is a second Auto menu item with the same behavior as AutoToolStripMenuItem_Click.
    ''' </summary>
    Private Sub AutoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoToolStripMenuItem1.Click
        If m_QuestionPrepare Then
            If Application.OpenForms.Item("frmQSelectionAuto") Is Nothing Then
                Dim objfrmQSelection As New frmQSelectionAuto
                objfrmQSelection.Show()
            Else
                Application.OpenForms.Item("frmQSelectionAuto").BringToFront()
            End If
        End If
    End Sub

    Private Sub UserToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PrevPapersToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrevPapersToolStripButton.Click
        If Application.OpenForms.Item("frmPreviousPapers") Is Nothing Then
            Dim obj As New frmPreviousPapers
            obj.Show()
        Else
            Application.OpenForms.Item("frmPreviousPapers").BringToFront()
        End If
    End Sub

    Private Sub SettingsToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The file's presence is checked first, so Open_Document is called only with an existing path.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        If System.IO.File.Exists(Application.StartupPath & "\QuickSetter.chm") Then
            Open_Document(Application.StartupPath & "\QuickSetter.chm")
        Else
            MessageBox.Show("Help file not found", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

    Private Sub QuestionsMoveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' It applies the same admin gate and single-instance rule as SetUpButton_Click.
    ''' </summary>
    Private Sub ManageSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageSettingsToolStripMenuItem.Click
        If m_LoginUser = "Admin" Then
            If Application.OpenForms.Item("frmSetup") Is Nothing Then
                Dim myfrmSetup As New frmSetup
                myfrmSetup.Show()
            Else
                Application.OpenForms.Item("frmSetup").BringToFront()
            End If
        Else
            MessageBox.Show("Please login as admin", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' It applies the same admin gate and single-instance rule as UsersButton_Click.
    ''' </summary>
    Private Sub ManageUsersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageUsersToolStripMenuItem.Click
        If m_LoginUser = "Admin" Then
            If Application.OpenForms.Item("UsersForm") Is Nothing Then
                Dim obj As New UsersForm
                obj.Show()
            Else
                Application.OpenForms.Item("UsersForm").BringToFront()
            End If
        Else
            MessageBox.Show("Please login as admin", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    Private Sub toolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolStrip1.ItemClicked

    End Sub

    Private Sub OutputToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputToolStripButton.Click

    End Sub

    Private Sub ExittoolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExittoolStripButton1.Click
        ' Closing raises the Closed event, whose handler ends the application.
        Me.Close()
    End Sub

    'Only image types may be read back from the stored school logo.
    Friend Class SchoolLogoBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' A type is accepted only when its assembly name begins with "System.Drawing," and its
        ''' type name is Bitmap or Metafile. The trailing comma rules out assemblies such as
        ''' System.Drawing.Design. For example, "System.Drawing.Bitmap" from "System.Drawing,
        ''' Version=…" resolves through Type.GetType with the assembly-qualified name. Every other
        ''' pair throws SerializationException.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            If assemblyName IsNot Nothing AndAlso assemblyName.StartsWith("System.Drawing,", StringComparison.Ordinal) AndAlso _
               (typeName = "System.Drawing.Bitmap" OrElse typeName = "System.Drawing.Imaging.Metafile") Then
                Return Type.GetType(typeName & ", " & assemblyName)
            End If
            Throw New System.Runtime.Serialization.SerializationException("The school logo contains an unexpected type.")
        End Function
    End Class
End Class
