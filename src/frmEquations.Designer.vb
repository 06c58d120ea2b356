<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEquations
    Inherits SkinForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents B1 As HoverGradientButton
    Friend WithEvents B2 As HoverGradientButton
    Friend WithEvents B3 As HoverGradientButton
    Friend WithEvents B4 As HoverGradientButton
    Friend WithEvents B5 As HoverGradientButton
    Friend WithEvents B6 As HoverGradientButton
    Friend WithEvents B10 As HoverGradientButton
    Friend WithEvents B9 As HoverGradientButton
    Friend WithEvents B8 As HoverGradientButton
    Friend WithEvents B7 As HoverGradientButton
    Friend WithEvents B15 As HoverGradientButton
    Friend WithEvents B14 As HoverGradientButton
    Friend WithEvents B13 As HoverGradientButton
    Friend WithEvents B12 As HoverGradientButton
    Friend WithEvents B11 As HoverGradientButton
    Friend WithEvents B20 As HoverGradientButton
    Friend WithEvents B19 As HoverGradientButton
    Friend WithEvents B18 As HoverGradientButton
    Friend WithEvents B17 As HoverGradientButton
    Friend WithEvents B16 As HoverGradientButton
    Friend WithEvents B22 As HoverGradientButton
    Friend WithEvents B21 As HoverGradientButton
    Friend WithEvents B25 As HoverGradientButton
    Friend WithEvents B24 As HoverGradientButton
    Friend WithEvents B23 As HoverGradientButton
    Friend WithEvents B30 As HoverGradientButton
    Friend WithEvents B29 As HoverGradientButton
    Friend WithEvents B28 As HoverGradientButton
    Friend WithEvents B27 As HoverGradientButton
    Friend WithEvents B26 As HoverGradientButton
    Friend WithEvents B55 As HoverGradientButton
    Friend WithEvents B54 As HoverGradientButton
    Friend WithEvents B53 As HoverGradientButton
    Friend WithEvents B52 As HoverGradientButton
    Friend WithEvents B51 As HoverGradientButton
    Friend WithEvents B50 As HoverGradientButton
    Friend WithEvents B49 As HoverGradientButton
    Friend WithEvents B48 As HoverGradientButton
    Friend WithEvents B47 As HoverGradientButton
    Friend WithEvents B46 As HoverGradientButton
    Friend WithEvents B45 As HoverGradientButton
    Friend WithEvents B44 As HoverGradientButton
    Friend WithEvents B43 As HoverGradientButton
    Friend WithEvents B42 As HoverGradientButton
    Friend WithEvents B41 As HoverGradientButton
    Friend WithEvents B40 As HoverGradientButton
    Friend WithEvents B39 As HoverGradientButton
    Friend WithEvents B38 As HoverGradientButton
    Friend WithEvents B37 As HoverGradientButton
    Friend WithEvents B36 As HoverGradientButton
    Friend WithEvents B35 As HoverGradientButton
    Friend WithEvents B34 As HoverGradientButton
    Friend WithEvents B33 As HoverGradientButton
    Friend WithEvents B32 As HoverGradientButton
    Friend WithEvents B31 As HoverGradientButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.B1 = New QuestionBank.HoverGradientButton
        Me.B2 = New QuestionBank.HoverGradientButton
        Me.B3 = New QuestionBank.HoverGradientButton
        Me.B4 = New QuestionBank.HoverGradientButton
        Me.B5 = New QuestionBank.HoverGradientButton
        Me.B6 = New QuestionBank.HoverGradientButton
        Me.B10 = New QuestionBank.HoverGradientButton
        Me.B9 = New QuestionBank.HoverGradientButton
        Me.B8 = New QuestionBank.HoverGradientButton
        Me.B7 = New QuestionBank.HoverGradientButton
        Me.B15 = New QuestionBank.HoverGradientButton
        Me.B14 = New QuestionBank.HoverGradientButton
        Me.B13 = New QuestionBank.HoverGradientButton
        Me.B12 = New QuestionBank.HoverGradientButton
        Me.B11 = New QuestionBank.HoverGradientButton
        Me.B20 = New QuestionBank.HoverGradientButton
        Me.B19 = New QuestionBank.HoverGradientButton
        Me.B18 = New QuestionBank.HoverGradientButton
        Me.B17 = New QuestionBank.HoverGradientButton
        Me.B16 = New QuestionBank.HoverGradientButton
        Me.B25 = New QuestionBank.HoverGradientButton
        Me.B24 = New QuestionBank.HoverGradientButton
        Me.B23 = New QuestionBank.HoverGradientButton
        Me.B22 = New QuestionBank.HoverGradientButton
        Me.B21 = New QuestionBank.HoverGradientButton
        Me.B30 = New QuestionBank.HoverGradientButton
        Me.B29 = New QuestionBank.HoverGradientButton
        Me.B28 = New QuestionBank.HoverGradientButton
        Me.B27 = New QuestionBank.HoverGradientButton
        Me.B26 = New QuestionBank.HoverGradientButton
        Me.B55 = New QuestionBank.HoverGradientButton
        Me.B54 = New QuestionBank.HoverGradientButton
        Me.B53 = New QuestionBank.HoverGradientButton
        Me.B52 = New QuestionBank.HoverGradientButton
        Me.B51 = New QuestionBank.HoverGradientButton
        Me.B50 = New QuestionBank.HoverGradientButton
        Me.B49 = New QuestionBank.HoverGradientButton
        Me.B48 = New QuestionBank.HoverGradientButton
        Me.B47 = New QuestionBank.HoverGradientButton
        Me.B46 = New QuestionBank.HoverGradientButton
        Me.B45 = New QuestionBank.HoverGradientButton
        Me.B44 = New QuestionBank.HoverGradientButton
        Me.B43 = New QuestionBank.HoverGradientButton
        Me.B42 = New QuestionBank.HoverGradientButton
        Me.B41 = New QuestionBank.HoverGradientButton
        Me.B40 = New QuestionBank.HoverGradientButton
        Me.B39 = New QuestionBank.HoverGradientButton
        Me.B38 = New QuestionBank.HoverGradientButton
        Me.B37 = New QuestionBank.HoverGradientButton
        Me.B36 = New QuestionBank.HoverGradientButton
        Me.B35 = New QuestionBank.HoverGradientButton
        Me.B34 = New QuestionBank.HoverGradientButton
        Me.B33 = New QuestionBank.HoverGradientButton
        Me.B32 = New QuestionBank.HoverGradientButton
        Me.B31 = New QuestionBank.HoverGradientButton
        Me.SuspendLayout()
        '
        'B1
        '
        Me.B1.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B1.BorderNormal = True
        Me.B1.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B1.Location = New System.Drawing.Point(16, 40)
        Me.B1.Name = "B1"
        Me.B1.Size = New System.Drawing.Size(16, 16)
        Me.B1.TabIndex = 0
        Me.B1.Tag = "184"
        '
        'B2
        '
        Me.B2.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B2.BorderNormal = True
        Me.B2.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B2.Location = New System.Drawing.Point(32, 40)
        Me.B2.Name = "B2"
        Me.B2.Size = New System.Drawing.Size(16, 16)
        Me.B2.TabIndex = 2
        Me.B2.Tag = "208"
        '
        'B3
        '
        Me.B3.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B3.BorderNormal = True
        Me.B3.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B3.Location = New System.Drawing.Point(48, 40)
        Me.B3.Name = "B3"
        Me.B3.Size = New System.Drawing.Size(16, 16)
        Me.B3.TabIndex = 3
        Me.B3.Tag = "217"
        '
        'B4
        '
        Me.B4.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B4.BorderNormal = True
        Me.B4.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B4.Location = New System.Drawing.Point(64, 40)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(16, 16)
        Me.B4.TabIndex = 4
        Me.B4.Tag = "218"
        '
        'B5
        '
        Me.B5.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B5.BorderNormal = True
        Me.B5.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B5.Location = New System.Drawing.Point(80, 40)
        Me.B5.Name = "B5"
        Me.B5.Size = New System.Drawing.Size(16, 16)
        Me.B5.TabIndex = 5
        Me.B5.Tag = "163"
        '
        'B6
        '
        Me.B6.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B6.BorderNormal = True
        Me.B6.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B6.Location = New System.Drawing.Point(96, 40)
        Me.B6.Name = "B6"
        Me.B6.Size = New System.Drawing.Size(16, 16)
        Me.B6.TabIndex = 6
        Me.B6.Tag = "179"
        '
        'B10
        '
        Me.B10.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B10.BorderNormal = True
        Me.B10.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B10.Location = New System.Drawing.Point(160, 40)
        Me.B10.Name = "B10"
        Me.B10.Size = New System.Drawing.Size(16, 16)
        Me.B10.TabIndex = 13
        Me.B10.Tag = "98"
        '
        'B9
        '
        Me.B9.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B9.BorderNormal = True
        Me.B9.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B9.Location = New System.Drawing.Point(144, 40)
        Me.B9.Name = "B9"
        Me.B9.Size = New System.Drawing.Size(16, 16)
        Me.B9.TabIndex = 12
        Me.B9.Tag = "97"
        '
        'B8
        '
        Me.B8.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B8.BorderNormal = True
        Me.B8.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B8.Location = New System.Drawing.Point(128, 40)
        Me.B8.Name = "B8"
        Me.B8.Size = New System.Drawing.Size(16, 16)
        Me.B8.TabIndex = 11
        Me.B8.Tag = "229"
        '
        'B7
        '
        Me.B7.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B7.BorderNormal = True
        Me.B7.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B7.Location = New System.Drawing.Point(112, 40)
        Me.B7.Name = "B7"
        Me.B7.Size = New System.Drawing.Size(16, 16)
        Me.B7.TabIndex = 10
        Me.B7.Tag = "165"
        '
        'B15
        '
        Me.B15.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B15.BorderNormal = True
        Me.B15.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B15.Location = New System.Drawing.Point(240, 40)
        Me.B15.Name = "B15"
        Me.B15.Size = New System.Drawing.Size(16, 16)
        Me.B15.TabIndex = 18
        Me.B15.Tag = "113"
        '
        'B14
        '
        Me.B14.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B14.BorderNormal = True
        Me.B14.Font = New System.Drawing.Font("MT Extra", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B14.Location = New System.Drawing.Point(224, 40)
        Me.B14.Name = "B14"
        Me.B14.Size = New System.Drawing.Size(16, 16)
        Me.B14.TabIndex = 17
        Me.B14.Tag = "254"
        '
        'B13
        '
        Me.B13.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B13.BorderNormal = True
        Me.B13.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B13.Location = New System.Drawing.Point(208, 40)
        Me.B13.Name = "B13"
        Me.B13.Size = New System.Drawing.Size(16, 16)
        Me.B13.TabIndex = 16
        Me.B13.Tag = "112"
        '
        'B12
        '
        Me.B12.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B12.BorderNormal = True
        Me.B12.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B12.Location = New System.Drawing.Point(192, 40)
        Me.B12.Name = "B12"
        Me.B12.Size = New System.Drawing.Size(16, 16)
        Me.B12.TabIndex = 15
        Me.B12.Tag = "108"
        '
        'B11
        '
        Me.B11.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B11.BorderNormal = True
        Me.B11.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B11.Location = New System.Drawing.Point(176, 40)
        Me.B11.Name = "B11"
        Me.B11.Size = New System.Drawing.Size(16, 16)
        Me.B11.TabIndex = 14
        Me.B11.Tag = "103"
        '
        'B20
        '
        Me.B20.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B20.BorderNormal = True
        Me.B20.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B20.Location = New System.Drawing.Point(80, 56)
        Me.B20.Name = "B20"
        Me.B20.Size = New System.Drawing.Size(16, 16)
        Me.B20.TabIndex = 23
        Me.B20.Tag = "39"
        '
        'B19
        '
        Me.B19.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B19.BorderNormal = True
        Me.B19.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B19.Location = New System.Drawing.Point(64, 56)
        Me.B19.Name = "B19"
        Me.B19.Size = New System.Drawing.Size(16, 16)
        Me.B19.TabIndex = 22
        Me.B19.Tag = "109"
        '
        'B18
        '
        Me.B18.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B18.BorderNormal = True
        Me.B18.Font = New System.Drawing.Font("MT Extra", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B18.Location = New System.Drawing.Point(48, 56)
        Me.B18.Name = "B18"
        Me.B18.Size = New System.Drawing.Size(16, 16)
        Me.B18.TabIndex = 21
        Me.B18.Tag = "109"
        '
        'B17
        '
        Me.B17.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B17.BorderNormal = True
        Me.B17.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B17.Location = New System.Drawing.Point(32, 56)
        Me.B17.Name = "B17"
        Me.B17.Size = New System.Drawing.Size(16, 16)
        Me.B17.TabIndex = 20
        Me.B17.Tag = "177"
        '
        'B16
        '
        Me.B16.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B16.BorderNormal = True
        Me.B16.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B16.Location = New System.Drawing.Point(16, 56)
        Me.B16.Name = "B16"
        Me.B16.Size = New System.Drawing.Size(16, 16)
        Me.B16.TabIndex = 19
        Me.B16.Tag = "181"
        '
        'B25
        '
        Me.B25.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B25.BorderNormal = True
        Me.B25.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B25.Location = New System.Drawing.Point(160, 56)
        Me.B25.Name = "B25"
        Me.B25.Size = New System.Drawing.Size(16, 16)
        Me.B25.TabIndex = 28
        Me.B25.Tag = "200"
        '
        'B24
        '
        Me.B24.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B24.BorderNormal = True
        Me.B24.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B24.Location = New System.Drawing.Point(144, 56)
        Me.B24.Name = "B24"
        Me.B24.Size = New System.Drawing.Size(16, 16)
        Me.B24.TabIndex = 27
        Me.B24.Tag = "207"
        '
        'B23
        '
        Me.B23.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B23.BorderNormal = True
        Me.B23.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B23.Location = New System.Drawing.Point(128, 56)
        Me.B23.Name = "B23"
        Me.B23.Size = New System.Drawing.Size(16, 16)
        Me.B23.TabIndex = 26
        Me.B23.Tag = "206"
        '
        'B22
        '
        Me.B22.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B22.BorderNormal = True
        Me.B22.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B22.Location = New System.Drawing.Point(112, 56)
        Me.B22.Name = "B22"
        Me.B22.Size = New System.Drawing.Size(16, 16)
        Me.B22.TabIndex = 25
        Me.B22.Tag = "216"
        '
        'B21
        '
        Me.B21.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B21.BorderNormal = True
        Me.B21.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B21.Location = New System.Drawing.Point(96, 56)
        Me.B21.Name = "B21"
        Me.B21.Size = New System.Drawing.Size(16, 16)
        Me.B21.TabIndex = 24
        Me.B21.Tag = "36"
        '
        'B30
        '
        Me.B30.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B30.BorderNormal = True
        Me.B30.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B30.Location = New System.Drawing.Point(240, 56)
        Me.B30.Name = "B30"
        Me.B30.Size = New System.Drawing.Size(16, 16)
        Me.B30.TabIndex = 33
        Me.B30.Tag = "202"
        '
        'B29
        '
        Me.B29.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B29.BorderNormal = True
        Me.B29.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B29.Location = New System.Drawing.Point(224, 56)
        Me.B29.Name = "B29"
        Me.B29.Size = New System.Drawing.Size(16, 16)
        Me.B29.TabIndex = 32
        Me.B29.Tag = "205"
        '
        'B28
        '
        Me.B28.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B28.BorderNormal = True
        Me.B28.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B28.Location = New System.Drawing.Point(208, 56)
        Me.B28.Name = "B28"
        Me.B28.Size = New System.Drawing.Size(16, 16)
        Me.B28.TabIndex = 31
        Me.B28.Tag = "201"
        '
        'B27
        '
        Me.B27.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B27.BorderNormal = True
        Me.B27.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B27.Location = New System.Drawing.Point(192, 56)
        Me.B27.Name = "B27"
        Me.B27.Size = New System.Drawing.Size(16, 16)
        Me.B27.TabIndex = 30
        Me.B27.Tag = "204"
        '
        'B26
        '
        Me.B26.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B26.BorderNormal = True
        Me.B26.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B26.Location = New System.Drawing.Point(176, 56)
        Me.B26.Name = "B26"
        Me.B26.Size = New System.Drawing.Size(16, 16)
        Me.B26.TabIndex = 29
        Me.B26.Tag = "199"
        '
        'B55
        '
        Me.B55.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B55.BorderNormal = True
        Me.B55.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B55.Location = New System.Drawing.Point(160, 88)
        Me.B55.Name = "B55"
        Me.B55.Size = New System.Drawing.Size(16, 16)
        Me.B55.TabIndex = 58
        '
        'B54
        '
        Me.B54.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B54.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B54.BorderNormal = True
        Me.B54.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B54.Location = New System.Drawing.Point(144, 88)
        Me.B54.Name = "B54"
        Me.B54.Size = New System.Drawing.Size(16, 16)
        Me.B54.TabIndex = 57
        '
        'B53
        '
        Me.B53.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B53.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B53.BorderNormal = True
        Me.B53.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B53.Location = New System.Drawing.Point(128, 88)
        Me.B53.Name = "B53"
        Me.B53.Size = New System.Drawing.Size(16, 16)
        Me.B53.TabIndex = 56
        '
        'B52
        '
        Me.B52.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B52.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B52.BorderNormal = True
        Me.B52.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B52.Location = New System.Drawing.Point(112, 88)
        Me.B52.Name = "B52"
        Me.B52.Size = New System.Drawing.Size(16, 16)
        Me.B52.TabIndex = 55
        Me.B52.Tag = "244"
        '
        'B51
        '
        Me.B51.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B51.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B51.BorderNormal = True
        Me.B51.Font = New System.Drawing.Font("MT Extra", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B51.Location = New System.Drawing.Point(96, 88)
        Me.B51.Name = "B51"
        Me.B51.Size = New System.Drawing.Size(16, 16)
        Me.B51.TabIndex = 54
        Me.B51.Tag = "244"
        '
        'B50
        '
        Me.B50.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B50.BorderNormal = True
        Me.B50.Font = New System.Drawing.Font("MT Extra", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B50.Location = New System.Drawing.Point(80, 88)
        Me.B50.Name = "B50"
        Me.B50.Size = New System.Drawing.Size(16, 16)
        Me.B50.TabIndex = 53
        Me.B50.Tag = "243"
        '
        'B49
        '
        Me.B49.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B49.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B49.BorderNormal = True
        Me.B49.Font = New System.Drawing.Font("MT Extra", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B49.Location = New System.Drawing.Point(64, 88)
        Me.B49.Name = "B49"
        Me.B49.Size = New System.Drawing.Size(16, 16)
        Me.B49.TabIndex = 52
        Me.B49.Tag = "238"
        '
        'B48
        '
        Me.B48.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B48.BorderNormal = True
        Me.B48.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B48.Location = New System.Drawing.Point(48, 88)
        Me.B48.Name = "B48"
        Me.B48.Size = New System.Drawing.Size(16, 16)
        Me.B48.TabIndex = 51
        Me.B48.Tag = "87"
        '
        'B47
        '
        Me.B47.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B47.BorderNormal = True
        Me.B47.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B47.Location = New System.Drawing.Point(32, 88)
        Me.B47.Name = "B47"
        Me.B47.Size = New System.Drawing.Size(16, 16)
        Me.B47.TabIndex = 50
        Me.B47.Tag = "121"
        '
        'B46
        '
        Me.B46.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B46.BorderNormal = True
        Me.B46.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B46.Location = New System.Drawing.Point(16, 88)
        Me.B46.Name = "B46"
        Me.B46.Size = New System.Drawing.Size(16, 16)
        Me.B46.TabIndex = 49
        Me.B46.Tag = "119"
        '
        'B45
        '
        Me.B45.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B45.BorderNormal = True
        Me.B45.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B45.Location = New System.Drawing.Point(240, 72)
        Me.B45.Name = "B45"
        Me.B45.Size = New System.Drawing.Size(16, 16)
        Me.B45.TabIndex = 48
        Me.B45.Tag = "116"
        '
        'B44
        '
        Me.B44.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B44.BorderNormal = True
        Me.B44.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B44.Location = New System.Drawing.Point(224, 72)
        Me.B44.Name = "B44"
        Me.B44.Size = New System.Drawing.Size(16, 16)
        Me.B44.TabIndex = 47
        Me.B44.Tag = "115"
        '
        'B43
        '
        Me.B43.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B43.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B43.BorderNormal = True
        Me.B43.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B43.Location = New System.Drawing.Point(208, 72)
        Me.B43.Name = "B43"
        Me.B43.Size = New System.Drawing.Size(16, 16)
        Me.B43.TabIndex = 46
        Me.B43.Tag = "114"
        '
        'B42
        '
        Me.B42.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B42.BorderNormal = True
        Me.B42.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B42.Location = New System.Drawing.Point(192, 72)
        Me.B42.Name = "B42"
        Me.B42.Size = New System.Drawing.Size(16, 16)
        Me.B42.TabIndex = 45
        Me.B42.Tag = "106"
        '
        'B41
        '
        Me.B41.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B41.BorderNormal = True
        Me.B41.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B41.Location = New System.Drawing.Point(176, 72)
        Me.B41.Name = "B41"
        Me.B41.Size = New System.Drawing.Size(16, 16)
        Me.B41.TabIndex = 44
        Me.B41.Tag = "104"
        '
        'B40
        '
        Me.B40.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B40.BorderNormal = True
        Me.B40.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B40.Location = New System.Drawing.Point(160, 72)
        Me.B40.Name = "B40"
        Me.B40.Size = New System.Drawing.Size(16, 16)
        Me.B40.TabIndex = 43
        Me.B40.Tag = "102"
        '
        'B39
        '
        Me.B39.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B39.BorderNormal = True
        Me.B39.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B39.Location = New System.Drawing.Point(144, 72)
        Me.B39.Name = "B39"
        Me.B39.Size = New System.Drawing.Size(16, 16)
        Me.B39.TabIndex = 42
        Me.B39.Tag = "100"
        '
        'B38
        '
        Me.B38.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B38.BorderNormal = True
        Me.B38.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B38.Location = New System.Drawing.Point(128, 72)
        Me.B38.Name = "B38"
        Me.B38.Size = New System.Drawing.Size(16, 16)
        Me.B38.TabIndex = 41
        Me.B38.Tag = "99"
        '
        'B37
        '
        Me.B37.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B37.BorderNormal = True
        Me.B37.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B37.Location = New System.Drawing.Point(112, 72)
        Me.B37.Name = "B37"
        Me.B37.Size = New System.Drawing.Size(16, 16)
        Me.B37.TabIndex = 40
        Me.B37.Tag = "213"
        '
        'B36
        '
        Me.B36.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B36.BorderNormal = True
        Me.B36.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B36.Location = New System.Drawing.Point(96, 72)
        Me.B36.Name = "B36"
        Me.B36.Size = New System.Drawing.Size(16, 16)
        Me.B36.TabIndex = 39
        Me.B36.Tag = "242"
        '
        'B35
        '
        Me.B35.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B35.BorderNormal = True
        Me.B35.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B35.Location = New System.Drawing.Point(80, 72)
        Me.B35.Name = "B35"
        Me.B35.Size = New System.Drawing.Size(16, 16)
        Me.B35.TabIndex = 38
        Me.B35.Tag = "94"
        '
        'B34
        '
        Me.B34.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B34.BorderNormal = True
        Me.B34.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B34.Location = New System.Drawing.Point(64, 72)
        Me.B34.Name = "B34"
        Me.B34.Size = New System.Drawing.Size(16, 16)
        Me.B34.TabIndex = 37
        Me.B34.Tag = "209"
        '
        'B33
        '
        Me.B33.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B33.BorderNormal = True
        Me.B33.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B33.Location = New System.Drawing.Point(48, 72)
        Me.B33.Name = "B33"
        Me.B33.Size = New System.Drawing.Size(16, 16)
        Me.B33.TabIndex = 36
        Me.B33.Tag = "182"
        '
        'B32
        '
        Me.B32.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B32.BorderNormal = True
        Me.B32.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B32.Location = New System.Drawing.Point(32, 72)
        Me.B32.Name = "B32"
        Me.B32.Size = New System.Drawing.Size(16, 16)
        Me.B32.TabIndex = 35
        Me.B32.Tag = "198"
        '
        'B31
        '
        Me.B31.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.B31.BorderNormal = True
        Me.B31.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B31.Location = New System.Drawing.Point(16, 72)
        Me.B31.Name = "B31"
        Me.B31.Size = New System.Drawing.Size(16, 16)
        Me.B31.TabIndex = 34
        Me.B31.Tag = "203"
        '
        'frmEquations
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(167, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(272, 112)
        Me.Controls.Add(Me.B55)
        Me.Controls.Add(Me.B54)
        Me.Controls.Add(Me.B53)
        Me.Controls.Add(Me.B52)
        Me.Controls.Add(Me.B51)
        Me.Controls.Add(Me.B50)
        Me.Controls.Add(Me.B49)
        Me.Controls.Add(Me.B48)
        Me.Controls.Add(Me.B47)
        Me.Controls.Add(Me.B46)
        Me.Controls.Add(Me.B45)
        Me.Controls.Add(Me.B44)
        Me.Controls.Add(Me.B43)
        Me.Controls.Add(Me.B42)
        Me.Controls.Add(Me.B41)
        Me.Controls.Add(Me.B40)
        Me.Controls.Add(Me.B39)
        Me.Controls.Add(Me.B38)
        Me.Controls.Add(Me.B37)
        Me.Controls.Add(Me.B36)
        Me.Controls.Add(Me.B35)
        Me.Controls.Add(Me.B34)
        Me.Controls.Add(Me.B33)
        Me.Controls.Add(Me.B32)
        Me.Controls.Add(Me.B31)
        Me.Controls.Add(Me.B30)
        Me.Controls.Add(Me.B29)
        Me.Controls.Add(Me.B28)
        Me.Controls.Add(Me.B27)
        Me.Controls.Add(Me.B26)
        Me.Controls.Add(Me.B25)
        Me.Controls.Add(Me.B24)
        Me.Controls.Add(Me.B23)
        Me.Controls.Add(Me.B22)
        Me.Controls.Add(Me.B21)
        Me.Controls.Add(Me.B20)
        Me.Controls.Add(Me.B19)
        Me.Controls.Add(Me.B18)
        Me.Controls.Add(Me.B17)
        Me.Controls.Add(Me.B16)
        Me.Controls.Add(Me.B15)
        Me.Controls.Add(Me.B14)
        Me.Controls.Add(Me.B13)
        Me.Controls.Add(Me.B12)
        Me.Controls.Add(Me.B11)
        Me.Controls.Add(Me.B10)
        Me.Controls.Add(Me.B9)
        Me.Controls.Add(Me.B8)
        Me.Controls.Add(Me.B7)
        Me.Controls.Add(Me.B6)
        Me.Controls.Add(Me.B5)
        Me.Controls.Add(Me.B4)
        Me.Controls.Add(Me.B3)
        Me.Controls.Add(Me.B2)
        Me.Controls.Add(Me.B1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEquations"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmEquations"
        Me.ResumeLayout(False)

    End Sub

End Class
