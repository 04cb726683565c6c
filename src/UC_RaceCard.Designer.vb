<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UC_RaceCard
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC_RaceCard))
        Me.txtH1M = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH2M = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH3M = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH4M = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH5M = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH6M = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH7M = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH8M = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH9M = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH9R = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH8R = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH7R = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH6R = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH5R = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH4R = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH3R = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH2R = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH1R = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblMovement = New Infragistics.Win.Misc.UltraLabel()
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel()
        Me.lblComments = New Infragistics.Win.Misc.UltraLabel()
        Me.txtH9C = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH8C = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH7C = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH6C = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH5C = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH4C = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH3C = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH2C = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH1C = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblRace = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDateTime = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCourse = New Infragistics.Win.Misc.UltraLabel()
        Me.txtId = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtCourse = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.chkH1 = New System.Windows.Forms.CheckBox()
        Me.chkH2 = New System.Windows.Forms.CheckBox()
        Me.chkH3 = New System.Windows.Forms.CheckBox()
        Me.chkH4 = New System.Windows.Forms.CheckBox()
        Me.chkH5 = New System.Windows.Forms.CheckBox()
        Me.chkH6 = New System.Windows.Forms.CheckBox()
        Me.chkH7 = New System.Windows.Forms.CheckBox()
        Me.chkH8 = New System.Windows.Forms.CheckBox()
        Me.chkH9 = New System.Windows.Forms.CheckBox()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtH1W = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH1P = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.dteEvent = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.cboTime = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkBet = New System.Windows.Forms.CheckBox()
        Me.txtH1N = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtH2N = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH3N = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH4N = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH5N = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH6N = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH7N = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH8N = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH9N = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH2W = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH3W = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH4W = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH5W = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH6W = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH7W = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH8W = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH9W = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH2P = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH3P = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH4P = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH5P = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH6P = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH7P = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH8P = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtH9P = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        CType(Me.txtH1M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH2M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH3M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH4M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH5M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH6M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH7M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH8M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH9M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH9R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH8R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH7R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH6R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH5R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH4R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH3R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH2R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH1R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH9C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH8C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH7C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH6C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH5C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH4C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH3C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH2C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH1C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCourse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH1W, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH1P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEvent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH1N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH2N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH3N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH4N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH5N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH6N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH7N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH8N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH9N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH2W, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH3W, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH4W, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH5W, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH6W, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH7W, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH8W, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH9W, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH2P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH3P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH4P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH5P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH6P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH7P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH8P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH9P, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtH1M
        '
        Me.txtH1M.Location = New System.Drawing.Point(41, 105)
        Me.txtH1M.Name = "txtH1M"
        Me.txtH1M.Size = New System.Drawing.Size(43, 21)
        Me.txtH1M.TabIndex = 9
        '
        'txtH2M
        '
        Me.txtH2M.Location = New System.Drawing.Point(41, 132)
        Me.txtH2M.Name = "txtH2M"
        Me.txtH2M.Size = New System.Drawing.Size(43, 21)
        Me.txtH2M.TabIndex = 10
        '
        'txtH3M
        '
        Me.txtH3M.Location = New System.Drawing.Point(41, 159)
        Me.txtH3M.Name = "txtH3M"
        Me.txtH3M.Size = New System.Drawing.Size(43, 21)
        Me.txtH3M.TabIndex = 11
        '
        'txtH4M
        '
        Me.txtH4M.Location = New System.Drawing.Point(41, 186)
        Me.txtH4M.Name = "txtH4M"
        Me.txtH4M.Size = New System.Drawing.Size(43, 21)
        Me.txtH4M.TabIndex = 12
        '
        'txtH5M
        '
        Me.txtH5M.Location = New System.Drawing.Point(41, 213)
        Me.txtH5M.Name = "txtH5M"
        Me.txtH5M.Size = New System.Drawing.Size(43, 21)
        Me.txtH5M.TabIndex = 13
        '
        'txtH6M
        '
        Me.txtH6M.Location = New System.Drawing.Point(41, 240)
        Me.txtH6M.Name = "txtH6M"
        Me.txtH6M.Size = New System.Drawing.Size(43, 21)
        Me.txtH6M.TabIndex = 14
        '
        'txtH7M
        '
        Me.txtH7M.Location = New System.Drawing.Point(41, 267)
        Me.txtH7M.Name = "txtH7M"
        Me.txtH7M.Size = New System.Drawing.Size(43, 21)
        Me.txtH7M.TabIndex = 15
        '
        'txtH8M
        '
        Me.txtH8M.Location = New System.Drawing.Point(41, 294)
        Me.txtH8M.Name = "txtH8M"
        Me.txtH8M.Size = New System.Drawing.Size(43, 21)
        Me.txtH8M.TabIndex = 16
        '
        'txtH9M
        '
        Me.txtH9M.Location = New System.Drawing.Point(41, 321)
        Me.txtH9M.Name = "txtH9M"
        Me.txtH9M.Size = New System.Drawing.Size(43, 21)
        Me.txtH9M.TabIndex = 17
        '
        'txtH9R
        '
        Me.txtH9R.Location = New System.Drawing.Point(119, 321)
        Me.txtH9R.Name = "txtH9R"
        Me.txtH9R.Size = New System.Drawing.Size(43, 21)
        Me.txtH9R.TabIndex = 35
        '
        'txtH8R
        '
        Me.txtH8R.Location = New System.Drawing.Point(119, 294)
        Me.txtH8R.Name = "txtH8R"
        Me.txtH8R.Size = New System.Drawing.Size(43, 21)
        Me.txtH8R.TabIndex = 34
        '
        'txtH7R
        '
        Me.txtH7R.Location = New System.Drawing.Point(119, 267)
        Me.txtH7R.Name = "txtH7R"
        Me.txtH7R.Size = New System.Drawing.Size(43, 21)
        Me.txtH7R.TabIndex = 33
        '
        'txtH6R
        '
        Me.txtH6R.Location = New System.Drawing.Point(119, 240)
        Me.txtH6R.Name = "txtH6R"
        Me.txtH6R.Size = New System.Drawing.Size(43, 21)
        Me.txtH6R.TabIndex = 32
        '
        'txtH5R
        '
        Me.txtH5R.Location = New System.Drawing.Point(119, 213)
        Me.txtH5R.Name = "txtH5R"
        Me.txtH5R.Size = New System.Drawing.Size(43, 21)
        Me.txtH5R.TabIndex = 31
        '
        'txtH4R
        '
        Me.txtH4R.Location = New System.Drawing.Point(119, 186)
        Me.txtH4R.Name = "txtH4R"
        Me.txtH4R.Size = New System.Drawing.Size(43, 21)
        Me.txtH4R.TabIndex = 30
        '
        'txtH3R
        '
        Me.txtH3R.Location = New System.Drawing.Point(119, 159)
        Me.txtH3R.Name = "txtH3R"
        Me.txtH3R.Size = New System.Drawing.Size(43, 21)
        Me.txtH3R.TabIndex = 29
        '
        'txtH2R
        '
        Me.txtH2R.Location = New System.Drawing.Point(119, 132)
        Me.txtH2R.Name = "txtH2R"
        Me.txtH2R.Size = New System.Drawing.Size(43, 21)
        Me.txtH2R.TabIndex = 28
        '
        'txtH1R
        '
        Me.txtH1R.Location = New System.Drawing.Point(119, 105)
        Me.txtH1R.Name = "txtH1R"
        Me.txtH1R.Size = New System.Drawing.Size(43, 21)
        Me.txtH1R.TabIndex = 27
        '
        'lblMovement
        '
        Me.lblMovement.Location = New System.Drawing.Point(40, 87)
        Me.lblMovement.Name = "lblMovement"
        Me.lblMovement.Size = New System.Drawing.Size(46, 16)
        Me.lblMovement.TabIndex = 18
        Me.lblMovement.Text = "Change"
        '
        'lblResult
        '
        Me.lblResult.Location = New System.Drawing.Point(118, 87)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(49, 16)
        Me.lblResult.TabIndex = 19
        Me.lblResult.Text = "Result"
        '
        'lblComments
        '
        Me.lblComments.Location = New System.Drawing.Point(291, 87)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(75, 16)
        Me.lblComments.TabIndex = 29
        Me.lblComments.Text = "Comments"
        '
        'txtH9C
        '
        Me.txtH9C.Location = New System.Drawing.Point(292, 321)
        Me.txtH9C.Name = "txtH9C"
        Me.txtH9C.Size = New System.Drawing.Size(125, 21)
        Me.txtH9C.TabIndex = 62
        '
        'txtH8C
        '
        Me.txtH8C.Location = New System.Drawing.Point(292, 294)
        Me.txtH8C.Name = "txtH8C"
        Me.txtH8C.Size = New System.Drawing.Size(125, 21)
        Me.txtH8C.TabIndex = 61
        '
        'txtH7C
        '
        Me.txtH7C.Location = New System.Drawing.Point(292, 267)
        Me.txtH7C.Name = "txtH7C"
        Me.txtH7C.Size = New System.Drawing.Size(125, 21)
        Me.txtH7C.TabIndex = 60
        '
        'txtH6C
        '
        Me.txtH6C.Location = New System.Drawing.Point(292, 240)
        Me.txtH6C.Name = "txtH6C"
        Me.txtH6C.Size = New System.Drawing.Size(125, 21)
        Me.txtH6C.TabIndex = 59
        '
        'txtH5C
        '
        Me.txtH5C.Location = New System.Drawing.Point(292, 213)
        Me.txtH5C.Name = "txtH5C"
        Me.txtH5C.Size = New System.Drawing.Size(125, 21)
        Me.txtH5C.TabIndex = 58
        '
        'txtH4C
        '
        Me.txtH4C.Location = New System.Drawing.Point(292, 186)
        Me.txtH4C.Name = "txtH4C"
        Me.txtH4C.Size = New System.Drawing.Size(125, 21)
        Me.txtH4C.TabIndex = 57
        '
        'txtH3C
        '
        Me.txtH3C.Location = New System.Drawing.Point(292, 159)
        Me.txtH3C.Name = "txtH3C"
        Me.txtH3C.Size = New System.Drawing.Size(125, 21)
        Me.txtH3C.TabIndex = 56
        '
        'txtH2C
        '
        Me.txtH2C.Location = New System.Drawing.Point(292, 132)
        Me.txtH2C.Name = "txtH2C"
        Me.txtH2C.Size = New System.Drawing.Size(125, 21)
        Me.txtH2C.TabIndex = 55
        '
        'txtH1C
        '
        Me.txtH1C.Location = New System.Drawing.Point(292, 105)
        Me.txtH1C.Name = "txtH1C"
        Me.txtH1C.Size = New System.Drawing.Size(125, 21)
        Me.txtH1C.TabIndex = 54
        '
        'lblRace
        '
        Me.lblRace.Location = New System.Drawing.Point(9, 15)
        Me.lblRace.Name = "lblRace"
        Me.lblRace.Size = New System.Drawing.Size(63, 16)
        Me.lblRace.TabIndex = 30
        Me.lblRace.Text = "Race #"
        '
        'lblDateTime
        '
        Me.lblDateTime.Location = New System.Drawing.Point(9, 39)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Size = New System.Drawing.Size(63, 16)
        Me.lblDateTime.TabIndex = 31
        Me.lblDateTime.Text = "Date/Time"
        '
        'lblCourse
        '
        Me.lblCourse.Location = New System.Drawing.Point(9, 63)
        Me.lblCourse.Name = "lblCourse"
        Me.lblCourse.Size = New System.Drawing.Size(63, 16)
        Me.lblCourse.TabIndex = 33
        Me.lblCourse.Text = "Course"
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(69, 11)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(98, 21)
        Me.txtId.TabIndex = 34
        Me.txtId.TabStop = False
        '
        'txtCourse
        '
        Me.txtCourse.Location = New System.Drawing.Point(69, 59)
        Me.txtCourse.Name = "txtCourse"
        Me.txtCourse.Size = New System.Drawing.Size(186, 21)
        Me.txtCourse.TabIndex = 102
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(168, 87)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(53, 17)
        Me.UltraLabel1.TabIndex = 37
        Me.UltraLabel1.Text = "Win"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(230, 87)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(53, 17)
        Me.UltraLabel2.TabIndex = 38
        Me.UltraLabel2.Text = "Place"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "Very-Basic-Checkmark-icon.png")
        '
        'chkH1
        '
        Me.chkH1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkH1.BackColor = System.Drawing.Color.White
        Me.chkH1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.chkH1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chkH1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkH1.ImageList = Me.ImageList1
        Me.chkH1.Location = New System.Drawing.Point(91, 105)
        Me.chkH1.Name = "chkH1"
        Me.chkH1.Size = New System.Drawing.Size(21, 21)
        Me.chkH1.TabIndex = 18
        Me.chkH1.UseVisualStyleBackColor = False
        '
        'chkH2
        '
        Me.chkH2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkH2.BackColor = System.Drawing.Color.White
        Me.chkH2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.chkH2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chkH2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkH2.ImageList = Me.ImageList1
        Me.chkH2.Location = New System.Drawing.Point(91, 132)
        Me.chkH2.Name = "chkH2"
        Me.chkH2.Size = New System.Drawing.Size(21, 21)
        Me.chkH2.TabIndex = 19
        Me.chkH2.UseVisualStyleBackColor = False
        '
        'chkH3
        '
        Me.chkH3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkH3.BackColor = System.Drawing.Color.White
        Me.chkH3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.chkH3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chkH3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkH3.ImageList = Me.ImageList1
        Me.chkH3.Location = New System.Drawing.Point(91, 159)
        Me.chkH3.Name = "chkH3"
        Me.chkH3.Size = New System.Drawing.Size(21, 21)
        Me.chkH3.TabIndex = 20
        Me.chkH3.UseVisualStyleBackColor = False
        '
        'chkH4
        '
        Me.chkH4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkH4.BackColor = System.Drawing.Color.White
        Me.chkH4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.chkH4.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chkH4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkH4.ImageList = Me.ImageList1
        Me.chkH4.Location = New System.Drawing.Point(91, 186)
        Me.chkH4.Name = "chkH4"
        Me.chkH4.Size = New System.Drawing.Size(21, 21)
        Me.chkH4.TabIndex = 21
        Me.chkH4.UseVisualStyleBackColor = False
        '
        'chkH5
        '
        Me.chkH5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkH5.BackColor = System.Drawing.Color.White
        Me.chkH5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.chkH5.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chkH5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkH5.ImageList = Me.ImageList1
        Me.chkH5.Location = New System.Drawing.Point(91, 213)
        Me.chkH5.Name = "chkH5"
        Me.chkH5.Size = New System.Drawing.Size(21, 21)
        Me.chkH5.TabIndex = 22
        Me.chkH5.UseVisualStyleBackColor = False
        '
        'chkH6
        '
        Me.chkH6.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkH6.BackColor = System.Drawing.Color.White
        Me.chkH6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.chkH6.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chkH6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkH6.ImageList = Me.ImageList1
        Me.chkH6.Location = New System.Drawing.Point(91, 240)
        Me.chkH6.Name = "chkH6"
        Me.chkH6.Size = New System.Drawing.Size(21, 21)
        Me.chkH6.TabIndex = 23
        Me.chkH6.UseVisualStyleBackColor = False
        '
        'chkH7
        '
        Me.chkH7.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkH7.BackColor = System.Drawing.Color.White
        Me.chkH7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.chkH7.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chkH7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkH7.ImageList = Me.ImageList1
        Me.chkH7.Location = New System.Drawing.Point(91, 267)
        Me.chkH7.Name = "chkH7"
        Me.chkH7.Size = New System.Drawing.Size(21, 21)
        Me.chkH7.TabIndex = 24
        Me.chkH7.UseVisualStyleBackColor = False
        '
        'chkH8
        '
        Me.chkH8.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkH8.BackColor = System.Drawing.Color.White
        Me.chkH8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.chkH8.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chkH8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkH8.ImageList = Me.ImageList1
        Me.chkH8.Location = New System.Drawing.Point(91, 294)
        Me.chkH8.Name = "chkH8"
        Me.chkH8.Size = New System.Drawing.Size(21, 21)
        Me.chkH8.TabIndex = 25
        Me.chkH8.UseVisualStyleBackColor = False
        '
        'chkH9
        '
        Me.chkH9.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkH9.BackColor = System.Drawing.Color.White
        Me.chkH9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.chkH9.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chkH9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkH9.ImageList = Me.ImageList1
        Me.chkH9.Location = New System.Drawing.Point(91, 321)
        Me.chkH9.Name = "chkH9"
        Me.chkH9.Size = New System.Drawing.Size(21, 21)
        Me.chkH9.TabIndex = 26
        Me.chkH9.UseVisualStyleBackColor = False
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(90, 87)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(30, 16)
        Me.UltraLabel3.TabIndex = 63
        Me.UltraLabel3.Text = "Sel"
        '
        'txtH1W
        '
        Me.txtH1W.Location = New System.Drawing.Point(168, 105)
        Me.txtH1W.Name = "txtH1W"
        Me.txtH1W.Size = New System.Drawing.Size(56, 21)
        Me.txtH1W.TabIndex = 36
        '
        'txtH1P
        '
        Me.txtH1P.Location = New System.Drawing.Point(230, 105)
        Me.txtH1P.Name = "txtH1P"
        Me.txtH1P.Size = New System.Drawing.Size(56, 21)
        Me.txtH1P.TabIndex = 45
        '
        'dteEvent
        '
        Me.dteEvent.AlwaysInEditMode = True
        Me.dteEvent.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dteEvent.Location = New System.Drawing.Point(69, 35)
        Me.dteEvent.Name = "dteEvent"
        Me.dteEvent.Size = New System.Drawing.Size(93, 21)
        Me.dteEvent.TabIndex = 100
        Me.dteEvent.Value = Nothing
        '
        'cboTime
        '
        Me.cboTime.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboTime.AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains
        Me.cboTime.Location = New System.Drawing.Point(172, 35)
        Me.cboTime.MaxDropDownItems = 20
        Me.cboTime.Name = "cboTime"
        Me.cboTime.Size = New System.Drawing.Size(63, 21)
        Me.cboTime.TabIndex = 101
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(263, 15)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(53, 17)
        Me.UltraLabel4.TabIndex = 64
        Me.UltraLabel4.Text = "Bet"
        '
        'chkBet
        '
        Me.chkBet.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkBet.BackColor = System.Drawing.Color.White
        Me.chkBet.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.chkBet.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chkBet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBet.ImageList = Me.ImageList1
        Me.chkBet.Location = New System.Drawing.Point(298, 10)
        Me.chkBet.Name = "chkBet"
        Me.chkBet.Size = New System.Drawing.Size(21, 21)
        Me.chkBet.TabIndex = 103
        Me.chkBet.UseVisualStyleBackColor = False
        '
        'txtH1N
        '
        Me.txtH1N.Location = New System.Drawing.Point(9, 105)
        Me.txtH1N.Name = "txtH1N"
        Me.txtH1N.Size = New System.Drawing.Size(25, 21)
        Me.txtH1N.TabIndex = 0
        Me.txtH1N.Text = "88"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Location = New System.Drawing.Point(14, 87)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(25, 16)
        Me.UltraLabel5.TabIndex = 66
        Me.UltraLabel5.Text = "#"
        '
        'txtH2N
        '
        Me.txtH2N.Location = New System.Drawing.Point(9, 132)
        Me.txtH2N.Name = "txtH2N"
        Me.txtH2N.Size = New System.Drawing.Size(25, 21)
        Me.txtH2N.TabIndex = 1
        Me.txtH2N.Text = "88"
        '
        'txtH3N
        '
        Me.txtH3N.Location = New System.Drawing.Point(9, 159)
        Me.txtH3N.Name = "txtH3N"
        Me.txtH3N.Size = New System.Drawing.Size(25, 21)
        Me.txtH3N.TabIndex = 2
        Me.txtH3N.Text = "88"
        '
        'txtH4N
        '
        Me.txtH4N.Location = New System.Drawing.Point(9, 186)
        Me.txtH4N.Name = "txtH4N"
        Me.txtH4N.Size = New System.Drawing.Size(25, 21)
        Me.txtH4N.TabIndex = 3
        Me.txtH4N.Text = "88"
        '
        'txtH5N
        '
        Me.txtH5N.Location = New System.Drawing.Point(9, 213)
        Me.txtH5N.Name = "txtH5N"
        Me.txtH5N.Size = New System.Drawing.Size(25, 21)
        Me.txtH5N.TabIndex = 4
        Me.txtH5N.Text = "88"
        '
        'txtH6N
        '
        Me.txtH6N.Location = New System.Drawing.Point(9, 240)
        Me.txtH6N.Name = "txtH6N"
        Me.txtH6N.Size = New System.Drawing.Size(25, 21)
        Me.txtH6N.TabIndex = 5
        Me.txtH6N.Text = "88"
        '
        'txtH7N
        '
        Me.txtH7N.Location = New System.Drawing.Point(9, 267)
        Me.txtH7N.Name = "txtH7N"
        Me.txtH7N.Size = New System.Drawing.Size(25, 21)
        Me.txtH7N.TabIndex = 6
        Me.txtH7N.Text = "88"
        '
        'txtH8N
        '
        Me.txtH8N.Location = New System.Drawing.Point(9, 294)
        Me.txtH8N.Name = "txtH8N"
        Me.txtH8N.Size = New System.Drawing.Size(25, 21)
        Me.txtH8N.TabIndex = 7
        Me.txtH8N.Text = "88"
        '
        'txtH9N
        '
        Me.txtH9N.Location = New System.Drawing.Point(9, 321)
        Me.txtH9N.Name = "txtH9N"
        Me.txtH9N.Size = New System.Drawing.Size(25, 21)
        Me.txtH9N.TabIndex = 8
        Me.txtH9N.Text = "88"
        '
        'txtH2W
        '
        Me.txtH2W.Location = New System.Drawing.Point(168, 132)
        Me.txtH2W.Name = "txtH2W"
        Me.txtH2W.Size = New System.Drawing.Size(56, 21)
        Me.txtH2W.TabIndex = 37
        '
        'txtH3W
        '
        Me.txtH3W.Location = New System.Drawing.Point(168, 159)
        Me.txtH3W.Name = "txtH3W"
        Me.txtH3W.Size = New System.Drawing.Size(56, 21)
        Me.txtH3W.TabIndex = 38
        '
        'txtH4W
        '
        Me.txtH4W.Location = New System.Drawing.Point(168, 186)
        Me.txtH4W.Name = "txtH4W"
        Me.txtH4W.Size = New System.Drawing.Size(56, 21)
        Me.txtH4W.TabIndex = 39
        '
        'txtH5W
        '
        Me.txtH5W.Location = New System.Drawing.Point(168, 213)
        Me.txtH5W.Name = "txtH5W"
        Me.txtH5W.Size = New System.Drawing.Size(56, 21)
        Me.txtH5W.TabIndex = 40
        '
        'txtH6W
        '
        Me.txtH6W.Location = New System.Drawing.Point(168, 240)
        Me.txtH6W.Name = "txtH6W"
        Me.txtH6W.Size = New System.Drawing.Size(56, 21)
        Me.txtH6W.TabIndex = 41
        '
        'txtH7W
        '
        Me.txtH7W.Location = New System.Drawing.Point(168, 267)
        Me.txtH7W.Name = "txtH7W"
        Me.txtH7W.Size = New System.Drawing.Size(56, 21)
        Me.txtH7W.TabIndex = 42
        '
        'txtH8W
        '
        Me.txtH8W.Location = New System.Drawing.Point(168, 294)
        Me.txtH8W.Name = "txtH8W"
        Me.txtH8W.Size = New System.Drawing.Size(56, 21)
        Me.txtH8W.TabIndex = 43
        '
        'txtH9W
        '
        Me.txtH9W.Location = New System.Drawing.Point(168, 321)
        Me.txtH9W.Name = "txtH9W"
        Me.txtH9W.Size = New System.Drawing.Size(56, 21)
        Me.txtH9W.TabIndex = 44
        '
        'txtH2P
        '
        Me.txtH2P.Location = New System.Drawing.Point(230, 132)
        Me.txtH2P.Name = "txtH2P"
        Me.txtH2P.Size = New System.Drawing.Size(56, 21)
        Me.txtH2P.TabIndex = 46
        '
        'txtH3P
        '
        Me.txtH3P.Location = New System.Drawing.Point(230, 159)
        Me.txtH3P.Name = "txtH3P"
        Me.txtH3P.Size = New System.Drawing.Size(56, 21)
        Me.txtH3P.TabIndex = 47
        '
        'txtH4P
        '
        Me.txtH4P.Location = New System.Drawing.Point(230, 186)
        Me.txtH4P.Name = "txtH4P"
        Me.txtH4P.Size = New System.Drawing.Size(56, 21)
        Me.txtH4P.TabIndex = 48
        '
        'txtH5P
        '
        Me.txtH5P.Location = New System.Drawing.Point(230, 213)
        Me.txtH5P.Name = "txtH5P"
        Me.txtH5P.Size = New System.Drawing.Size(56, 21)
        Me.txtH5P.TabIndex = 49
        '
        'txtH6P
        '
        Me.txtH6P.Location = New System.Drawing.Point(230, 240)
        Me.txtH6P.Name = "txtH6P"
        Me.txtH6P.Size = New System.Drawing.Size(56, 21)
        Me.txtH6P.TabIndex = 50
        '
        'txtH7P
        '
        Me.txtH7P.Location = New System.Drawing.Point(230, 267)
        Me.txtH7P.Name = "txtH7P"
        Me.txtH7P.Size = New System.Drawing.Size(56, 21)
        Me.txtH7P.TabIndex = 51
        '
        'txtH8P
        '
        Me.txtH8P.Location = New System.Drawing.Point(230, 294)
        Me.txtH8P.Name = "txtH8P"
        Me.txtH8P.Size = New System.Drawing.Size(56, 21)
        Me.txtH8P.TabIndex = 52
        '
        'txtH9P
        '
        Me.txtH9P.Location = New System.Drawing.Point(230, 321)
        Me.txtH9P.Name = "txtH9P"
        Me.txtH9P.Size = New System.Drawing.Size(56, 21)
        Me.txtH9P.TabIndex = 53
        '
        'UC_RaceCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtH9P)
        Me.Controls.Add(Me.txtH8P)
        Me.Controls.Add(Me.txtH7P)
        Me.Controls.Add(Me.txtH6P)
        Me.Controls.Add(Me.txtH5P)
        Me.Controls.Add(Me.txtH4P)
        Me.Controls.Add(Me.txtH3P)
        Me.Controls.Add(Me.txtH2P)
        Me.Controls.Add(Me.txtH9W)
        Me.Controls.Add(Me.txtH8W)
        Me.Controls.Add(Me.txtH7W)
        Me.Controls.Add(Me.txtH6W)
        Me.Controls.Add(Me.txtH5W)
        Me.Controls.Add(Me.txtH4W)
        Me.Controls.Add(Me.txtH3W)
        Me.Controls.Add(Me.txtH2W)
        Me.Controls.Add(Me.txtH9N)
        Me.Controls.Add(Me.txtH8N)
        Me.Controls.Add(Me.txtH7N)
        Me.Controls.Add(Me.txtH6N)
        Me.Controls.Add(Me.txtH5N)
        Me.Controls.Add(Me.txtH4N)
        Me.Controls.Add(Me.txtH3N)
        Me.Controls.Add(Me.txtH2N)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.txtH1N)
        Me.Controls.Add(Me.chkBet)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.cboTime)
        Me.Controls.Add(Me.dteEvent)
        Me.Controls.Add(Me.txtH1P)
        Me.Controls.Add(Me.txtH1W)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.chkH9)
        Me.Controls.Add(Me.chkH8)
        Me.Controls.Add(Me.chkH7)
        Me.Controls.Add(Me.chkH6)
        Me.Controls.Add(Me.chkH5)
        Me.Controls.Add(Me.chkH4)
        Me.Controls.Add(Me.chkH3)
        Me.Controls.Add(Me.chkH2)
        Me.Controls.Add(Me.chkH1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.txtCourse)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.lblCourse)
        Me.Controls.Add(Me.lblDateTime)
        Me.Controls.Add(Me.lblRace)
        Me.Controls.Add(Me.lblComments)
        Me.Controls.Add(Me.txtH9C)
        Me.Controls.Add(Me.txtH8C)
        Me.Controls.Add(Me.txtH7C)
        Me.Controls.Add(Me.txtH6C)
        Me.Controls.Add(Me.txtH5C)
        Me.Controls.Add(Me.txtH4C)
        Me.Controls.Add(Me.txtH3C)
        Me.Controls.Add(Me.txtH2C)
        Me.Controls.Add(Me.txtH1C)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.lblMovement)
        Me.Controls.Add(Me.txtH9R)
        Me.Controls.Add(Me.txtH8R)
        Me.Controls.Add(Me.txtH7R)
        Me.Controls.Add(Me.txtH6R)
        Me.Controls.Add(Me.txtH5R)
        Me.Controls.Add(Me.txtH4R)
        Me.Controls.Add(Me.txtH3R)
        Me.Controls.Add(Me.txtH2R)
        Me.Controls.Add(Me.txtH1R)
        Me.Controls.Add(Me.txtH9M)
        Me.Controls.Add(Me.txtH8M)
        Me.Controls.Add(Me.txtH7M)
        Me.Controls.Add(Me.txtH6M)
        Me.Controls.Add(Me.txtH5M)
        Me.Controls.Add(Me.txtH4M)
        Me.Controls.Add(Me.txtH3M)
        Me.Controls.Add(Me.txtH2M)
        Me.Controls.Add(Me.txtH1M)
        Me.Name = "UC_RaceCard"
        Me.Size = New System.Drawing.Size(425, 354)
        CType(Me.txtH1M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH2M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH3M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH4M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH5M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH6M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH7M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH8M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH9M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH9R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH8R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH7R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH6R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH5R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH4R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH3R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH2R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH1R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH9C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH8C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH7C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH6C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH5C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH4C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH3C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH2C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH1C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCourse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH1W, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH1P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEvent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH1N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH2N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH3N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH4N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH5N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH6N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH7N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH8N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH9N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH2W, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH3W, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH4W, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH5W, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH6W, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH7W, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH8W, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH9W, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH2P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH3P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH4P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH5P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH6P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH7P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH8P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH9P, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtH1M As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH2M As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH3M As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH4M As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH5M As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH6M As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH7M As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH8M As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH9M As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH9R As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH8R As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH7R As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH6R As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH5R As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH4R As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH3R As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH2R As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH1R As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblMovement As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblComments As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtH9C As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH8C As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH7C As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH6C As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH5C As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH4C As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH3C As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH2C As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH1C As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblRace As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDateTime As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCourse As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtId As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtCourse As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents chkH1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkH2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkH3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkH4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkH5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkH6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkH7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkH8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkH9 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtH1W As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH1P As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents dteEvent As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents cboTime As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkBet As System.Windows.Forms.CheckBox
    Friend WithEvents txtH1N As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtH2N As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH3N As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH4N As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH5N As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH6N As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH7N As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH8N As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH9N As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH2W As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH3W As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH4W As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH5W As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH6W As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH7W As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH8W As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH9W As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH2P As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH3P As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH4P As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH5P As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH6P As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH7P As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH8P As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtH9P As Infragistics.Win.UltraWinEditors.UltraTextEditor

End Class
