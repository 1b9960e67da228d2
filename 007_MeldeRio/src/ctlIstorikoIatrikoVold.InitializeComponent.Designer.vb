Partial Class ctlIstorikoIatrikoVold
    Inherits MeldeRio.ctlIstorikoBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LayoutControlMainIatriko = New DevExpress.XtraLayout.LayoutControl
        Me.CtlYesNoDateMemo1 = New MeldeRio.ctlYesNoLabelDateMemo
        Me.CtlYesNoLabelMemo6 = New MeldeRio.ctlYesNoLabelMemo
        Me.CtlYesNoLabelMemo5 = New MeldeRio.ctlYesNoLabelMemo
        Me.CtlYesNoLabelMemo4 = New MeldeRio.ctlYesNoLabelMemo
        Me.CtlYesNoLabelMemo3 = New MeldeRio.ctlYesNoLabelMemo
        Me.CtlYesNoLabelMemo1 = New MeldeRio.ctlYesNoLabelMemo
        Me.CtlYesNoLabel54 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel53 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel52 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel51 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel50 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel49 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel48 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel47 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel46 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel45 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel44 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel43 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel42 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel41 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel40 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel39 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel38 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel28 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel25 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel22 = New MeldeRio.ctlYesNoLabel
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.CtlYesNoLabel33 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel32 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel30 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel29 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel27 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel26 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel24 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel23 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel21 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel20 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel19 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel18 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel17 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel16 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel15 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel14 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel13 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel12 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel11 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel10 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel9 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel8 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel7 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel6 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel5 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel4 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel3 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel2 = New MeldeRio.ctlYesNoLabel
        Me.CtlYesNoLabel1 = New MeldeRio.ctlYesNoLabel
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem29 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem38 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem33 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem32 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem35 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem36 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem39 = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.SimpleSeparator2 = New DevExpress.XtraLayout.SimpleSeparator
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem34 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem37 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem64 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem63 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem62 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem61 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem60 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem59 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem58 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem57 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem56 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem55 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem54 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem53 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem52 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem51 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem50 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem46 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem45 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem77 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem78 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem79 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem
        CType(Me.LayoutControlMainIatriko, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlMainIatriko.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem78, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlMainIatriko
        '
        Me.LayoutControlMainIatriko.AutoScroll = False
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoDateMemo1)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabelMemo6)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabelMemo5)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabelMemo4)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabelMemo3)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabelMemo1)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel54)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel53)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel52)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel51)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel50)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel49)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel48)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel47)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel46)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel45)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel44)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel43)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel42)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel41)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel40)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel39)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel38)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel28)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel25)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel22)
        Me.LayoutControlMainIatriko.Controls.Add(Me.LabelControl1)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel33)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel32)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel30)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel29)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel27)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel26)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel24)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel23)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel21)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel20)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel19)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel18)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel17)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel16)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel15)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel14)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel13)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel12)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel11)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel10)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel9)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel8)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel7)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel6)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel5)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel4)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel3)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel2)
        Me.LayoutControlMainIatriko.Controls.Add(Me.CtlYesNoLabel1)
        Me.LayoutControlMainIatriko.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlMainIatriko.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlMainIatriko.Name = "LayoutControlMainIatriko"
        Me.LayoutControlMainIatriko.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1462, 176, 250, 350)
        Me.LayoutControlMainIatriko.Root = Me.LayoutControlGroup1
        Me.LayoutControlMainIatriko.Size = New System.Drawing.Size(983, 1425)
        Me.LayoutControlMainIatriko.TabIndex = 1
        Me.LayoutControlMainIatriko.Text = "LayoutControl1"
        '
        'CtlYesNoDateMemo1
        '
        Me.CtlYesNoDateMemo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoDateMemo1.LabelText = "Έχετε ποτέ νοσηλευτεί σε νοσοκομείο ή έχετε υποβληθεί σε κάποια χειρουργική επέμ" & _
            "βαση; Αν ναι, να αναφέρετε το αίτιο και την ημερομηνία"
        Me.CtlYesNoDateMemo1.Location = New System.Drawing.Point(12, 210)
        Me.CtlYesNoDateMemo1.MaximumSize = New System.Drawing.Size(9999, 62)
        Me.CtlYesNoDateMemo1.MinimumSize = New System.Drawing.Size(300, 62)
        Me.CtlYesNoDateMemo1.Name = "CtlYesNoDateMemo1"
        Me.CtlYesNoDateMemo1.Size = New System.Drawing.Size(959, 62)
        Me.CtlYesNoDateMemo1.TabIndex = 82
        '
        'CtlYesNoLabelMemo6
        '
        Me.CtlYesNoLabelMemo6.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CtlYesNoLabelMemo6.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabelMemo6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabelMemo6.LabelText = "Έχετε ποτέ δεχθεί μετάγγιση αίματος; Αν ναι, να αναφέρετε τον λόγο"
        Me.CtlYesNoLabelMemo6.Location = New System.Drawing.Point(12, 276)
        Me.CtlYesNoLabelMemo6.MaximumSize = New System.Drawing.Size(9999, 62)
        Me.CtlYesNoLabelMemo6.MinimumSize = New System.Drawing.Size(300, 62)
        Me.CtlYesNoLabelMemo6.Name = "CtlYesNoLabelMemo6"
        Me.CtlYesNoLabelMemo6.Size = New System.Drawing.Size(959, 62)
        Me.CtlYesNoLabelMemo6.TabIndex = 81
        '
        'CtlYesNoLabelMemo5
        '
        Me.CtlYesNoLabelMemo5.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CtlYesNoLabelMemo5.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabelMemo5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabelMemo5.LabelText = "Είστε αλλεργικός ή ευαίσθητος σε κάποιο φάρμακο; Αν ναι, σε ποιο;"
        Me.CtlYesNoLabelMemo5.Location = New System.Drawing.Point(12, 144)
        Me.CtlYesNoLabelMemo5.MaximumSize = New System.Drawing.Size(9999, 62)
        Me.CtlYesNoLabelMemo5.MinimumSize = New System.Drawing.Size(300, 62)
        Me.CtlYesNoLabelMemo5.Name = "CtlYesNoLabelMemo5"
        Me.CtlYesNoLabelMemo5.Size = New System.Drawing.Size(959, 62)
        Me.CtlYesNoLabelMemo5.TabIndex = 80
        '
        'CtlYesNoLabelMemo4
        '
        Me.CtlYesNoLabelMemo4.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CtlYesNoLabelMemo4.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabelMemo4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabelMemo4.LabelText = "Λαμβάνετε κάποιου είδους φαρμακευτική αγωγή; Αν ναί, τί είδους;"
        Me.CtlYesNoLabelMemo4.Location = New System.Drawing.Point(12, 78)
        Me.CtlYesNoLabelMemo4.MaximumSize = New System.Drawing.Size(9999, 62)
        Me.CtlYesNoLabelMemo4.MinimumSize = New System.Drawing.Size(300, 62)
        Me.CtlYesNoLabelMemo4.Name = "CtlYesNoLabelMemo4"
        Me.CtlYesNoLabelMemo4.Size = New System.Drawing.Size(959, 62)
        Me.CtlYesNoLabelMemo4.TabIndex = 79
        '
        'CtlYesNoLabelMemo3
        '
        Me.CtlYesNoLabelMemo3.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CtlYesNoLabelMemo3.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabelMemo3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabelMemo3.LabelText = "Υποβάλεστε σε κάποια θεραπεία αυτή την περίοδο; Αν ναι, για ποιούς λόγους;"
        Me.CtlYesNoLabelMemo3.Location = New System.Drawing.Point(12, 12)
        Me.CtlYesNoLabelMemo3.MaximumSize = New System.Drawing.Size(9999, 62)
        Me.CtlYesNoLabelMemo3.MinimumSize = New System.Drawing.Size(300, 62)
        Me.CtlYesNoLabelMemo3.Name = "CtlYesNoLabelMemo3"
        Me.CtlYesNoLabelMemo3.Size = New System.Drawing.Size(959, 62)
        Me.CtlYesNoLabelMemo3.TabIndex = 78
        '
        'CtlYesNoLabelMemo1
        '
        Me.CtlYesNoLabelMemo1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CtlYesNoLabelMemo1.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabelMemo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabelMemo1.LabelText = "Έχετε κάποια ασθένεια, κατάσταση ή πρόβλημα που δεν αναφέρεται παραπάνω; Αν ναι, " & _
            "εξηγήστε:"
        Me.CtlYesNoLabelMemo1.Location = New System.Drawing.Point(12, 1351)
        Me.CtlYesNoLabelMemo1.MaximumSize = New System.Drawing.Size(9999, 62)
        Me.CtlYesNoLabelMemo1.MinimumSize = New System.Drawing.Size(300, 62)
        Me.CtlYesNoLabelMemo1.Name = "CtlYesNoLabelMemo1"
        Me.CtlYesNoLabelMemo1.Size = New System.Drawing.Size(959, 62)
        Me.CtlYesNoLabelMemo1.TabIndex = 77
        '
        'CtlYesNoLabel54
        '
        Me.CtlYesNoLabel54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel54.LabelText = "Πρήζονται οι αρθρώσεις σας;"
        Me.CtlYesNoLabel54.Location = New System.Drawing.Point(12, 841)
        Me.CtlYesNoLabel54.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel54.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel54.Name = "CtlYesNoLabel54"
        Me.CtlYesNoLabel54.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel54.TabIndex = 76
        '
        'CtlYesNoLabel53
        '
        Me.CtlYesNoLabel53.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel53.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel53.LabelText = "Εμφανίζετε συχνά μώλωπες;"
        Me.CtlYesNoLabel53.Location = New System.Drawing.Point(12, 871)
        Me.CtlYesNoLabel53.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel53.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel53.Name = "CtlYesNoLabel53"
        Me.CtlYesNoLabel53.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel53.TabIndex = 75
        '
        'CtlYesNoLabel52
        '
        Me.CtlYesNoLabel52.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel52.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel52.LabelText = "Εμφανίσατε ποτέ ίκτερο;"
        Me.CtlYesNoLabel52.Location = New System.Drawing.Point(12, 901)
        Me.CtlYesNoLabel52.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel52.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel52.Name = "CtlYesNoLabel52"
        Me.CtlYesNoLabel52.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel52.TabIndex = 74
        '
        'CtlYesNoLabel51
        '
        Me.CtlYesNoLabel51.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel51.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel51.LabelText = "Αισθάνεστε την ανάγκη να ουρήσετε περισσότερο από 6 φορές την ημέρα;"
        Me.CtlYesNoLabel51.Location = New System.Drawing.Point(12, 931)
        Me.CtlYesNoLabel51.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel51.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel51.Name = "CtlYesNoLabel51"
        Me.CtlYesNoLabel51.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel51.TabIndex = 73
        '
        'CtlYesNoLabel50
        '
        Me.CtlYesNoLabel50.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel50.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel50.LabelText = "Αισθάνεστε διψασμένος συχνά;"
        Me.CtlYesNoLabel50.Location = New System.Drawing.Point(12, 961)
        Me.CtlYesNoLabel50.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel50.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel50.Name = "CtlYesNoLabel50"
        Me.CtlYesNoLabel50.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel50.TabIndex = 72
        '
        'CtlYesNoLabel49
        '
        Me.CtlYesNoLabel49.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel49.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel49.LabelText = "Ξηραίνεται συχνά το στόμα σας;"
        Me.CtlYesNoLabel49.Location = New System.Drawing.Point(12, 991)
        Me.CtlYesNoLabel49.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel49.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel49.Name = "CtlYesNoLabel49"
        Me.CtlYesNoLabel49.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel49.TabIndex = 71
        '
        'CtlYesNoLabel48
        '
        Me.CtlYesNoLabel48.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel48.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel48.LabelText = "Έχετε πάρει ή χάσει βάρος (περισσότερο από 4 κιλά τον προηγούμενο χρόνο);"
        Me.CtlYesNoLabel48.Location = New System.Drawing.Point(12, 1021)
        Me.CtlYesNoLabel48.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel48.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel48.Name = "CtlYesNoLabel48"
        Me.CtlYesNoLabel48.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel48.TabIndex = 70
        '
        'CtlYesNoLabel47
        '
        Me.CtlYesNoLabel47.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel47.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel47.LabelText = "Ακολουθείτε κάποια δίαιτα;"
        Me.CtlYesNoLabel47.Location = New System.Drawing.Point(12, 1051)
        Me.CtlYesNoLabel47.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel47.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel47.Name = "CtlYesNoLabel47"
        Me.CtlYesNoLabel47.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel47.TabIndex = 69
        '
        'CtlYesNoLabel46
        '
        Me.CtlYesNoLabel46.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel46.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel46.LabelText = "Έχετε καταρράκτη ή γλαύκωμα;"
        Me.CtlYesNoLabel46.Location = New System.Drawing.Point(12, 1081)
        Me.CtlYesNoLabel46.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel46.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel46.Name = "CtlYesNoLabel46"
        Me.CtlYesNoLabel46.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel46.TabIndex = 68
        '
        'CtlYesNoLabel45
        '
        Me.CtlYesNoLabel45.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel45.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel45.LabelText = "Έχετε δυσκολία κατά την κατάποση;"
        Me.CtlYesNoLabel45.Location = New System.Drawing.Point(12, 1111)
        Me.CtlYesNoLabel45.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel45.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel45.Name = "CtlYesNoLabel45"
        Me.CtlYesNoLabel45.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel45.TabIndex = 67
        '
        'CtlYesNoLabel44
        '
        Me.CtlYesNoLabel44.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel44.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel44.LabelText = "Σας είπε ποτέ κάποιος γιατρός οτι έχετε καρκίνο ή όγκο;"
        Me.CtlYesNoLabel44.Location = New System.Drawing.Point(12, 1141)
        Me.CtlYesNoLabel44.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel44.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel44.Name = "CtlYesNoLabel44"
        Me.CtlYesNoLabel44.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel44.TabIndex = 66
        '
        'CtlYesNoLabel43
        '
        Me.CtlYesNoLabel43.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel43.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel43.LabelText = "Είχατε ποτέ έντονη αιμορραγία μετά από κόψιμο ή τραύμα;"
        Me.CtlYesNoLabel43.Location = New System.Drawing.Point(12, 1171)
        Me.CtlYesNoLabel43.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel43.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel43.Name = "CtlYesNoLabel43"
        Me.CtlYesNoLabel43.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel43.TabIndex = 65
        '
        'CtlYesNoLabel42
        '
        Me.CtlYesNoLabel42.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel42.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel42.LabelText = "Υποφέρετε από συχνούς πονοκεφάλους;"
        Me.CtlYesNoLabel42.Location = New System.Drawing.Point(12, 1201)
        Me.CtlYesNoLabel42.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel42.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel42.Name = "CtlYesNoLabel42"
        Me.CtlYesNoLabel42.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel42.TabIndex = 64
        '
        'CtlYesNoLabel41
        '
        Me.CtlYesNoLabel41.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel41.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel41.LabelText = "Μήπως ανησυχείτε υπερβολικά;"
        Me.CtlYesNoLabel41.Location = New System.Drawing.Point(12, 1231)
        Me.CtlYesNoLabel41.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel41.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel41.Name = "CtlYesNoLabel41"
        Me.CtlYesNoLabel41.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel41.TabIndex = 63
        '
        'CtlYesNoLabel40
        '
        Me.CtlYesNoLabel40.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel40.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel40.LabelText = "Βιώνετε μη φυσιολογικό άγχος αυτή την περίοδο; (για παράδειγμα στον γάμο, στην ε" & _
            "ργασία ή κοινωνικά;)"
        Me.CtlYesNoLabel40.Location = New System.Drawing.Point(12, 1261)
        Me.CtlYesNoLabel40.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel40.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel40.Name = "CtlYesNoLabel40"
        Me.CtlYesNoLabel40.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel40.TabIndex = 62
        '
        'CtlYesNoLabel39
        '
        Me.CtlYesNoLabel39.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel39.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel39.LabelText = "Αισθάνεστε την ανάγκη για ψυχιατρική συμβουλή ή υποστήριξη;"
        Me.CtlYesNoLabel39.Location = New System.Drawing.Point(12, 1291)
        Me.CtlYesNoLabel39.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel39.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel39.Name = "CtlYesNoLabel39"
        Me.CtlYesNoLabel39.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel39.TabIndex = 58
        '
        'CtlYesNoLabel38
        '
        Me.CtlYesNoLabel38.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel38.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel38.LabelText = "Παίρνετε κάποιες φορές φάρμακα για να απαλλαγείτε από νευρικότητα;"
        Me.CtlYesNoLabel38.Location = New System.Drawing.Point(12, 1321)
        Me.CtlYesNoLabel38.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel38.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel38.Name = "CtlYesNoLabel38"
        Me.CtlYesNoLabel38.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel38.TabIndex = 57
        '
        'CtlYesNoLabel28
        '
        Me.CtlYesNoLabel28.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel28.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel28.LabelText = "Χρησιμοποιείτε επιπλέον μαξιλάρια για να κοιμηθείτε;"
        Me.CtlYesNoLabel28.Location = New System.Drawing.Point(12, 811)
        Me.CtlYesNoLabel28.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel28.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel28.Name = "CtlYesNoLabel28"
        Me.CtlYesNoLabel28.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel28.TabIndex = 51
        '
        'CtlYesNoLabel25
        '
        Me.CtlYesNoLabel25.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel25.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel25.LabelText = "Κόβεται η αναπνοή σας μετά από ήπια άσκηση;"
        Me.CtlYesNoLabel25.Location = New System.Drawing.Point(12, 781)
        Me.CtlYesNoLabel25.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel25.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel25.Name = "CtlYesNoLabel25"
        Me.CtlYesNoLabel25.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel25.TabIndex = 50
        '
        'CtlYesNoLabel22
        '
        Me.CtlYesNoLabel22.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel22.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel22.LabelText = "Αισθάνεστε πόνο στο στήθος όταν καταβάλλετε κάποια προσπάθεια;"
        Me.CtlYesNoLabel22.Location = New System.Drawing.Point(12, 751)
        Me.CtlYesNoLabel22.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel22.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel22.Name = "CtlYesNoLabel22"
        Me.CtlYesNoLabel22.Size = New System.Drawing.Size(959, 26)
        Me.CtlYesNoLabel22.TabIndex = 49
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(12, 364)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl1.StyleController = Me.LayoutControlMainIatriko
        Me.LabelControl1.TabIndex = 48
        Me.LabelControl1.Text = "Είχατε ποτέ:"
        '
        'CtlYesNoLabel33
        '
        Me.CtlYesNoLabel33.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel33.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel33.LabelText = "Υψηλή αρτ. πίεση"
        Me.CtlYesNoLabel33.Location = New System.Drawing.Point(323, 651)
        Me.CtlYesNoLabel33.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel33.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel33.Name = "CtlYesNoLabel33"
        Me.CtlYesNoLabel33.Size = New System.Drawing.Size(648, 26)
        Me.CtlYesNoLabel33.TabIndex = 47
        '
        'CtlYesNoLabel32
        '
        Me.CtlYesNoLabel32.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel32.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel32.LabelText = "Νευρικότητα"
        Me.CtlYesNoLabel32.Location = New System.Drawing.Point(649, 591)
        Me.CtlYesNoLabel32.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel32.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel32.Name = "CtlYesNoLabel32"
        Me.CtlYesNoLabel32.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel32.TabIndex = 46
        '
        'CtlYesNoLabel30
        '
        Me.CtlYesNoLabel30.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel30.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel30.LabelText = "Ηπατίτιδα"
        Me.CtlYesNoLabel30.Location = New System.Drawing.Point(12, 651)
        Me.CtlYesNoLabel30.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel30.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel30.Name = "CtlYesNoLabel30"
        Me.CtlYesNoLabel30.Size = New System.Drawing.Size(307, 26)
        Me.CtlYesNoLabel30.TabIndex = 44
        '
        'CtlYesNoLabel29
        '
        Me.CtlYesNoLabel29.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel29.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel29.LabelText = "Διαβήτη (ασθένεια σακχάρου)"
        Me.CtlYesNoLabel29.Location = New System.Drawing.Point(649, 621)
        Me.CtlYesNoLabel29.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel29.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel29.Name = "CtlYesNoLabel29"
        Me.CtlYesNoLabel29.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel29.TabIndex = 43
        '
        'CtlYesNoLabel27
        '
        Me.CtlYesNoLabel27.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel27.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel27.LabelText = "Στηθάγχη"
        Me.CtlYesNoLabel27.Location = New System.Drawing.Point(12, 621)
        Me.CtlYesNoLabel27.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel27.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel27.Name = "CtlYesNoLabel27"
        Me.CtlYesNoLabel27.Size = New System.Drawing.Size(307, 26)
        Me.CtlYesNoLabel27.TabIndex = 41
        '
        'CtlYesNoLabel26
        '
        Me.CtlYesNoLabel26.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel26.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel26.LabelText = "Πάθηση ουροδόχου κύστης"
        Me.CtlYesNoLabel26.Location = New System.Drawing.Point(323, 621)
        Me.CtlYesNoLabel26.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel26.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel26.Name = "CtlYesNoLabel26"
        Me.CtlYesNoLabel26.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel26.TabIndex = 40
        '
        'CtlYesNoLabel24
        '
        Me.CtlYesNoLabel24.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel24.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel24.LabelText = "Καρδιακή νόσο"
        Me.CtlYesNoLabel24.Location = New System.Drawing.Point(12, 591)
        Me.CtlYesNoLabel24.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel24.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel24.Name = "CtlYesNoLabel24"
        Me.CtlYesNoLabel24.Size = New System.Drawing.Size(307, 26)
        Me.CtlYesNoLabel24.TabIndex = 38
        '
        'CtlYesNoLabel23
        '
        Me.CtlYesNoLabel23.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel23.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel23.LabelText = "Νεφρική πάθηση"
        Me.CtlYesNoLabel23.Location = New System.Drawing.Point(323, 591)
        Me.CtlYesNoLabel23.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel23.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel23.Name = "CtlYesNoLabel23"
        Me.CtlYesNoLabel23.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel23.TabIndex = 37
        '
        'CtlYesNoLabel21
        '
        Me.CtlYesNoLabel21.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel21.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel21.LabelText = "Καρδ. μαρμαρυγή"
        Me.CtlYesNoLabel21.Location = New System.Drawing.Point(12, 561)
        Me.CtlYesNoLabel21.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel21.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel21.Name = "CtlYesNoLabel21"
        Me.CtlYesNoLabel21.Size = New System.Drawing.Size(307, 26)
        Me.CtlYesNoLabel21.TabIndex = 35
        '
        'CtlYesNoLabel20
        '
        Me.CtlYesNoLabel20.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel20.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel20.LabelText = "Αφροδισιακό νόσημα"
        Me.CtlYesNoLabel20.Location = New System.Drawing.Point(323, 561)
        Me.CtlYesNoLabel20.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel20.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel20.Name = "CtlYesNoLabel20"
        Me.CtlYesNoLabel20.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel20.TabIndex = 34
        '
        'CtlYesNoLabel19
        '
        Me.CtlYesNoLabel19.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel19.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel19.LabelText = "Χημειοθεραπεία (καρκίνος, λευχαιμίες)"
        Me.CtlYesNoLabel19.Location = New System.Drawing.Point(649, 561)
        Me.CtlYesNoLabel19.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel19.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel19.Name = "CtlYesNoLabel19"
        Me.CtlYesNoLabel19.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel19.TabIndex = 33
        '
        'CtlYesNoLabel18
        '
        Me.CtlYesNoLabel18.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel18.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel18.LabelText = "Οστρακιά"
        Me.CtlYesNoLabel18.Location = New System.Drawing.Point(12, 531)
        Me.CtlYesNoLabel18.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel18.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel18.Name = "CtlYesNoLabel18"
        Me.CtlYesNoLabel18.Size = New System.Drawing.Size(307, 26)
        Me.CtlYesNoLabel18.TabIndex = 32
        '
        'CtlYesNoLabel17
        '
        Me.CtlYesNoLabel17.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel17.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel17.LabelText = "Αρθρίτιδα"
        Me.CtlYesNoLabel17.Location = New System.Drawing.Point(323, 531)
        Me.CtlYesNoLabel17.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel17.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel17.Name = "CtlYesNoLabel17"
        Me.CtlYesNoLabel17.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel17.TabIndex = 31
        '
        'CtlYesNoLabel16
        '
        Me.CtlYesNoLabel16.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel16.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel16.LabelText = "Ψυχιατρική θεραπεία"
        Me.CtlYesNoLabel16.Location = New System.Drawing.Point(649, 531)
        Me.CtlYesNoLabel16.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel16.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel16.Name = "CtlYesNoLabel16"
        Me.CtlYesNoLabel16.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel16.TabIndex = 30
        '
        'CtlYesNoLabel15
        '
        Me.CtlYesNoLabel15.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel15.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel15.LabelText = "Ρευματικό πυρετό"
        Me.CtlYesNoLabel15.Location = New System.Drawing.Point(12, 501)
        Me.CtlYesNoLabel15.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel15.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel15.Name = "CtlYesNoLabel15"
        Me.CtlYesNoLabel15.Size = New System.Drawing.Size(307, 26)
        Me.CtlYesNoLabel15.TabIndex = 29
        '
        'CtlYesNoLabel14
        '
        Me.CtlYesNoLabel14.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel14.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel14.LabelText = "Έλκη (γαστρικό ή εντερικό)"
        Me.CtlYesNoLabel14.Location = New System.Drawing.Point(323, 501)
        Me.CtlYesNoLabel14.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel14.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel14.Name = "CtlYesNoLabel14"
        Me.CtlYesNoLabel14.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel14.TabIndex = 28
        '
        'CtlYesNoLabel13
        '
        Me.CtlYesNoLabel13.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel13.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel13.LabelText = "Ακτινοβολία ή θεραπεία με κοβάλτιο"
        Me.CtlYesNoLabel13.Location = New System.Drawing.Point(649, 501)
        Me.CtlYesNoLabel13.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel13.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel13.Name = "CtlYesNoLabel13"
        Me.CtlYesNoLabel13.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel13.TabIndex = 27
        '
        'CtlYesNoLabel12
        '
        Me.CtlYesNoLabel12.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel12.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel12.LabelText = "Φυματίωση"
        Me.CtlYesNoLabel12.Location = New System.Drawing.Point(12, 471)
        Me.CtlYesNoLabel12.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel12.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel12.Name = "CtlYesNoLabel12"
        Me.CtlYesNoLabel12.Size = New System.Drawing.Size(307, 26)
        Me.CtlYesNoLabel12.TabIndex = 26
        '
        'CtlYesNoLabel11
        '
        Me.CtlYesNoLabel11.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel11.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel11.LabelText = "Αλλεργία ή κνίδωση"
        Me.CtlYesNoLabel11.Location = New System.Drawing.Point(323, 471)
        Me.CtlYesNoLabel11.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel11.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel11.Name = "CtlYesNoLabel11"
        Me.CtlYesNoLabel11.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel11.TabIndex = 25
        '
        'CtlYesNoLabel10
        '
        Me.CtlYesNoLabel10.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel10.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel10.LabelText = "Πάθηση θυρεοειδούς"
        Me.CtlYesNoLabel10.Location = New System.Drawing.Point(649, 471)
        Me.CtlYesNoLabel10.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel10.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel10.Name = "CtlYesNoLabel10"
        Me.CtlYesNoLabel10.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel10.TabIndex = 24
        '
        'CtlYesNoLabel9
        '
        Me.CtlYesNoLabel9.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel9.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel9.LabelText = "Αναιμία"
        Me.CtlYesNoLabel9.Location = New System.Drawing.Point(323, 441)
        Me.CtlYesNoLabel9.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel9.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel9.Name = "CtlYesNoLabel9"
        Me.CtlYesNoLabel9.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel9.TabIndex = 23
        '
        'CtlYesNoLabel8
        '
        Me.CtlYesNoLabel8.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel8.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel8.LabelText = "Βηματοδότη"
        Me.CtlYesNoLabel8.Location = New System.Drawing.Point(649, 441)
        Me.CtlYesNoLabel8.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel8.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel8.Name = "CtlYesNoLabel8"
        Me.CtlYesNoLabel8.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel8.TabIndex = 22
        '
        'CtlYesNoLabel7
        '
        Me.CtlYesNoLabel7.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel7.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel7.LabelText = "Αλλεργική ρινίτιδα"
        Me.CtlYesNoLabel7.Location = New System.Drawing.Point(12, 441)
        Me.CtlYesNoLabel7.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel7.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel7.Name = "CtlYesNoLabel7"
        Me.CtlYesNoLabel7.Size = New System.Drawing.Size(307, 26)
        Me.CtlYesNoLabel7.TabIndex = 21
        '
        'CtlYesNoLabel6
        '
        Me.CtlYesNoLabel6.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel6.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel6.LabelText = "Εγκεφαλικό"
        Me.CtlYesNoLabel6.Location = New System.Drawing.Point(323, 411)
        Me.CtlYesNoLabel6.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel6.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel6.Name = "CtlYesNoLabel6"
        Me.CtlYesNoLabel6.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel6.TabIndex = 20
        '
        'CtlYesNoLabel5
        '
        Me.CtlYesNoLabel5.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel5.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel5.LabelText = "Λιποθυμία ή ίλλιγγο"
        Me.CtlYesNoLabel5.Location = New System.Drawing.Point(649, 411)
        Me.CtlYesNoLabel5.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel5.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel5.Name = "CtlYesNoLabel5"
        Me.CtlYesNoLabel5.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel5.TabIndex = 19
        '
        'CtlYesNoLabel4
        '
        Me.CtlYesNoLabel4.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel4.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel4.LabelText = "Άσθμα"
        Me.CtlYesNoLabel4.Location = New System.Drawing.Point(12, 411)
        Me.CtlYesNoLabel4.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel4.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel4.Name = "CtlYesNoLabel4"
        Me.CtlYesNoLabel4.Size = New System.Drawing.Size(307, 26)
        Me.CtlYesNoLabel4.TabIndex = 18
        '
        'CtlYesNoLabel3
        '
        Me.CtlYesNoLabel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel3.LabelText = "Επιληψία ή σπασμούς"
        Me.CtlYesNoLabel3.Location = New System.Drawing.Point(649, 381)
        Me.CtlYesNoLabel3.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel3.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel3.Name = "CtlYesNoLabel3"
        Me.CtlYesNoLabel3.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel3.TabIndex = 17
        '
        'CtlYesNoLabel2
        '
        Me.CtlYesNoLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel2.LabelText = "Χαμηλή αρτ. πίεση"
        Me.CtlYesNoLabel2.Location = New System.Drawing.Point(323, 381)
        Me.CtlYesNoLabel2.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel2.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel2.Name = "CtlYesNoLabel2"
        Me.CtlYesNoLabel2.Size = New System.Drawing.Size(322, 26)
        Me.CtlYesNoLabel2.TabIndex = 16
        '
        'CtlYesNoLabel1
        '
        Me.CtlYesNoLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel1.LabelText = "HIV θετική εξέταση"
        Me.CtlYesNoLabel1.Location = New System.Drawing.Point(12, 381)
        Me.CtlYesNoLabel1.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel1.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel1.Name = "CtlYesNoLabel1"
        Me.CtlYesNoLabel1.Size = New System.Drawing.Size(307, 26)
        Me.CtlYesNoLabel1.TabIndex = 15
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.SimpleSeparator1, Me.EmptySpaceItem1, Me.LayoutControlItem28, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem12, Me.LayoutControlItem11, Me.LayoutControlItem13, Me.LayoutControlItem15, Me.LayoutControlItem14, Me.LayoutControlItem18, Me.LayoutControlItem17, Me.LayoutControlItem16, Me.LayoutControlItem21, Me.LayoutControlItem20, Me.LayoutControlItem19, Me.LayoutControlItem24, Me.LayoutControlItem23, Me.LayoutControlItem22, Me.LayoutControlItem27, Me.LayoutControlItem26, Me.LayoutControlItem25, Me.LayoutControlItem30, Me.LayoutControlItem29, Me.LayoutControlItem38, Me.LayoutControlItem33, Me.LayoutControlItem32, Me.LayoutControlItem35, Me.LayoutControlItem36, Me.LayoutControlItem39, Me.EmptySpaceItem3, Me.SimpleSeparator2, Me.EmptySpaceItem4, Me.LayoutControlItem31, Me.LayoutControlItem34, Me.LayoutControlItem37, Me.LayoutControlItem64, Me.LayoutControlItem63, Me.LayoutControlItem62, Me.LayoutControlItem61, Me.LayoutControlItem60, Me.LayoutControlItem59, Me.LayoutControlItem58, Me.LayoutControlItem57, Me.LayoutControlItem56, Me.LayoutControlItem55, Me.LayoutControlItem54, Me.LayoutControlItem53, Me.LayoutControlItem52, Me.LayoutControlItem51, Me.LayoutControlItem50, Me.LayoutControlItem46, Me.LayoutControlItem45, Me.LayoutControlItem3, Me.LayoutControlItem77, Me.LayoutControlItem78, Me.LayoutControlItem79, Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(983, 1425)
        Me.LayoutControlGroup1.Text = "Root"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        Me.SimpleSeparator1.CustomizationFormText = "SimpleSeparator1"
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 330)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(963, 2)
        Me.SimpleSeparator1.Text = "SimpleSeparator1"
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 332)
        Me.EmptySpaceItem1.MaxSize = New System.Drawing.Size(0, 20)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(104, 20)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(963, 20)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.LabelControl1
        Me.LayoutControlItem28.CustomizationFormText = "LayoutControlItem28"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 352)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(963, 17)
        Me.LayoutControlItem28.Text = "LayoutControlItem28"
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem28.TextToControlDistance = 0
        Me.LayoutControlItem28.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.CtlYesNoLabel1
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 369)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(311, 30)
        Me.LayoutControlItem5.Text = "LayoutControlItem5"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.CtlYesNoLabel2
        Me.LayoutControlItem6.CustomizationFormText = "LayoutControlItem6"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(311, 369)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem6.Text = "LayoutControlItem6"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextToControlDistance = 0
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.CtlYesNoLabel3
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(637, 369)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem9.Text = "LayoutControlItem9"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextToControlDistance = 0
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.CtlYesNoLabel4
        Me.LayoutControlItem10.CustomizationFormText = "LayoutControlItem10"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 399)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(311, 30)
        Me.LayoutControlItem10.Text = "LayoutControlItem10"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextToControlDistance = 0
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.CtlYesNoLabel6
        Me.LayoutControlItem12.CustomizationFormText = "LayoutControlItem12"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(311, 399)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem12.Text = "LayoutControlItem12"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextToControlDistance = 0
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.CtlYesNoLabel5
        Me.LayoutControlItem11.CustomizationFormText = "LayoutControlItem11"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(637, 399)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem11.Text = "LayoutControlItem11"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextToControlDistance = 0
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.CtlYesNoLabel7
        Me.LayoutControlItem13.CustomizationFormText = "LayoutControlItem13"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 429)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(311, 30)
        Me.LayoutControlItem13.Text = "LayoutControlItem13"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextToControlDistance = 0
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.CtlYesNoLabel9
        Me.LayoutControlItem15.CustomizationFormText = "LayoutControlItem15"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(311, 429)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem15.Text = "LayoutControlItem15"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextToControlDistance = 0
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.CtlYesNoLabel8
        Me.LayoutControlItem14.CustomizationFormText = "LayoutControlItem14"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(637, 429)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem14.Text = "LayoutControlItem14"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextToControlDistance = 0
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.CtlYesNoLabel12
        Me.LayoutControlItem18.CustomizationFormText = "LayoutControlItem18"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 459)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(311, 30)
        Me.LayoutControlItem18.Text = "LayoutControlItem18"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextToControlDistance = 0
        Me.LayoutControlItem18.TextVisible = False
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.CtlYesNoLabel11
        Me.LayoutControlItem17.CustomizationFormText = "LayoutControlItem17"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(311, 459)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem17.Text = "LayoutControlItem17"
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextToControlDistance = 0
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.CtlYesNoLabel10
        Me.LayoutControlItem16.CustomizationFormText = "LayoutControlItem16"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(637, 459)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem16.Text = "LayoutControlItem16"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextToControlDistance = 0
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.CtlYesNoLabel15
        Me.LayoutControlItem21.CustomizationFormText = "LayoutControlItem21"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 489)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(311, 30)
        Me.LayoutControlItem21.Text = "LayoutControlItem21"
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextToControlDistance = 0
        Me.LayoutControlItem21.TextVisible = False
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.CtlYesNoLabel14
        Me.LayoutControlItem20.CustomizationFormText = "LayoutControlItem20"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(311, 489)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem20.Text = "LayoutControlItem20"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextToControlDistance = 0
        Me.LayoutControlItem20.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.CtlYesNoLabel13
        Me.LayoutControlItem19.CustomizationFormText = "LayoutControlItem19"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(637, 489)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem19.Text = "LayoutControlItem19"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextToControlDistance = 0
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.CtlYesNoLabel18
        Me.LayoutControlItem24.CustomizationFormText = "LayoutControlItem24"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 519)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(311, 30)
        Me.LayoutControlItem24.Text = "LayoutControlItem24"
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextToControlDistance = 0
        Me.LayoutControlItem24.TextVisible = False
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.CtlYesNoLabel17
        Me.LayoutControlItem23.CustomizationFormText = "LayoutControlItem23"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(311, 519)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem23.Text = "LayoutControlItem23"
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextToControlDistance = 0
        Me.LayoutControlItem23.TextVisible = False
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.CtlYesNoLabel16
        Me.LayoutControlItem22.CustomizationFormText = "LayoutControlItem22"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(637, 519)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem22.Text = "LayoutControlItem22"
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextToControlDistance = 0
        Me.LayoutControlItem22.TextVisible = False
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.CtlYesNoLabel21
        Me.LayoutControlItem27.CustomizationFormText = "LayoutControlItem27"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 549)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(311, 30)
        Me.LayoutControlItem27.Text = "LayoutControlItem27"
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextToControlDistance = 0
        Me.LayoutControlItem27.TextVisible = False
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.CtlYesNoLabel20
        Me.LayoutControlItem26.CustomizationFormText = "LayoutControlItem26"
        Me.LayoutControlItem26.Location = New System.Drawing.Point(311, 549)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem26.Text = "LayoutControlItem26"
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextToControlDistance = 0
        Me.LayoutControlItem26.TextVisible = False
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.CtlYesNoLabel19
        Me.LayoutControlItem25.CustomizationFormText = "LayoutControlItem25"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(637, 549)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem25.Text = "LayoutControlItem25"
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextToControlDistance = 0
        Me.LayoutControlItem25.TextVisible = False
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.CtlYesNoLabel24
        Me.LayoutControlItem30.CustomizationFormText = "LayoutControlItem30"
        Me.LayoutControlItem30.Location = New System.Drawing.Point(0, 579)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(311, 30)
        Me.LayoutControlItem30.Text = "LayoutControlItem30"
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem30.TextToControlDistance = 0
        Me.LayoutControlItem30.TextVisible = False
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.Control = Me.CtlYesNoLabel23
        Me.LayoutControlItem29.CustomizationFormText = "LayoutControlItem29"
        Me.LayoutControlItem29.Location = New System.Drawing.Point(311, 579)
        Me.LayoutControlItem29.Name = "LayoutControlItem29"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem29.Text = "LayoutControlItem29"
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem29.TextToControlDistance = 0
        Me.LayoutControlItem29.TextVisible = False
        '
        'LayoutControlItem38
        '
        Me.LayoutControlItem38.Control = Me.CtlYesNoLabel32
        Me.LayoutControlItem38.CustomizationFormText = "LayoutControlItem38"
        Me.LayoutControlItem38.Location = New System.Drawing.Point(637, 579)
        Me.LayoutControlItem38.Name = "LayoutControlItem38"
        Me.LayoutControlItem38.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem38.Text = "LayoutControlItem38"
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem38.TextToControlDistance = 0
        Me.LayoutControlItem38.TextVisible = False
        '
        'LayoutControlItem33
        '
        Me.LayoutControlItem33.Control = Me.CtlYesNoLabel27
        Me.LayoutControlItem33.CustomizationFormText = "LayoutControlItem33"
        Me.LayoutControlItem33.Location = New System.Drawing.Point(0, 609)
        Me.LayoutControlItem33.Name = "LayoutControlItem33"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(311, 30)
        Me.LayoutControlItem33.Text = "LayoutControlItem33"
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem33.TextToControlDistance = 0
        Me.LayoutControlItem33.TextVisible = False
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.CtlYesNoLabel26
        Me.LayoutControlItem32.CustomizationFormText = "LayoutControlItem32"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(311, 609)
        Me.LayoutControlItem32.Name = "LayoutControlItem32"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem32.Text = "LayoutControlItem32"
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem32.TextToControlDistance = 0
        Me.LayoutControlItem32.TextVisible = False
        '
        'LayoutControlItem35
        '
        Me.LayoutControlItem35.Control = Me.CtlYesNoLabel29
        Me.LayoutControlItem35.CustomizationFormText = "LayoutControlItem35"
        Me.LayoutControlItem35.Location = New System.Drawing.Point(637, 609)
        Me.LayoutControlItem35.Name = "LayoutControlItem35"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(326, 30)
        Me.LayoutControlItem35.Text = "LayoutControlItem35"
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem35.TextToControlDistance = 0
        Me.LayoutControlItem35.TextVisible = False
        '
        'LayoutControlItem36
        '
        Me.LayoutControlItem36.Control = Me.CtlYesNoLabel30
        Me.LayoutControlItem36.CustomizationFormText = "LayoutControlItem36"
        Me.LayoutControlItem36.Location = New System.Drawing.Point(0, 639)
        Me.LayoutControlItem36.Name = "LayoutControlItem36"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(311, 30)
        Me.LayoutControlItem36.Text = "LayoutControlItem36"
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem36.TextToControlDistance = 0
        Me.LayoutControlItem36.TextVisible = False
        '
        'LayoutControlItem39
        '
        Me.LayoutControlItem39.Control = Me.CtlYesNoLabel33
        Me.LayoutControlItem39.CustomizationFormText = "LayoutControlItem39"
        Me.LayoutControlItem39.Location = New System.Drawing.Point(311, 639)
        Me.LayoutControlItem39.Name = "LayoutControlItem39"
        Me.LayoutControlItem39.Size = New System.Drawing.Size(652, 30)
        Me.LayoutControlItem39.Text = "LayoutControlItem39"
        Me.LayoutControlItem39.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem39.TextToControlDistance = 0
        Me.LayoutControlItem39.TextVisible = False
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 669)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(963, 48)
        Me.EmptySpaceItem3.Text = "EmptySpaceItem3"
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'SimpleSeparator2
        '
        Me.SimpleSeparator2.AllowHotTrack = False
        Me.SimpleSeparator2.CustomizationFormText = "SimpleSeparator2"
        Me.SimpleSeparator2.Location = New System.Drawing.Point(0, 717)
        Me.SimpleSeparator2.Name = "SimpleSeparator2"
        Me.SimpleSeparator2.Size = New System.Drawing.Size(963, 2)
        Me.SimpleSeparator2.Text = "SimpleSeparator2"
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.CustomizationFormText = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 719)
        Me.EmptySpaceItem4.MaxSize = New System.Drawing.Size(0, 20)
        Me.EmptySpaceItem4.MinSize = New System.Drawing.Size(104, 20)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(963, 20)
        Me.EmptySpaceItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem4.Text = "EmptySpaceItem4"
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.CtlYesNoLabel22
        Me.LayoutControlItem31.CustomizationFormText = "LayoutControlItem31"
        Me.LayoutControlItem31.Location = New System.Drawing.Point(0, 739)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem31.Text = "LayoutControlItem31"
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem31.TextToControlDistance = 0
        Me.LayoutControlItem31.TextVisible = False
        '
        'LayoutControlItem34
        '
        Me.LayoutControlItem34.Control = Me.CtlYesNoLabel25
        Me.LayoutControlItem34.CustomizationFormText = "LayoutControlItem34"
        Me.LayoutControlItem34.Location = New System.Drawing.Point(0, 769)
        Me.LayoutControlItem34.Name = "LayoutControlItem34"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem34.Text = "LayoutControlItem34"
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem34.TextToControlDistance = 0
        Me.LayoutControlItem34.TextVisible = False
        '
        'LayoutControlItem37
        '
        Me.LayoutControlItem37.Control = Me.CtlYesNoLabel28
        Me.LayoutControlItem37.CustomizationFormText = "LayoutControlItem37"
        Me.LayoutControlItem37.Location = New System.Drawing.Point(0, 799)
        Me.LayoutControlItem37.Name = "LayoutControlItem37"
        Me.LayoutControlItem37.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem37.Text = "LayoutControlItem37"
        Me.LayoutControlItem37.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem37.TextToControlDistance = 0
        Me.LayoutControlItem37.TextVisible = False
        '
        'LayoutControlItem64
        '
        Me.LayoutControlItem64.Control = Me.CtlYesNoLabel54
        Me.LayoutControlItem64.CustomizationFormText = "LayoutControlItem64"
        Me.LayoutControlItem64.Location = New System.Drawing.Point(0, 829)
        Me.LayoutControlItem64.Name = "LayoutControlItem64"
        Me.LayoutControlItem64.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem64.Text = "LayoutControlItem64"
        Me.LayoutControlItem64.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem64.TextToControlDistance = 0
        Me.LayoutControlItem64.TextVisible = False
        '
        'LayoutControlItem63
        '
        Me.LayoutControlItem63.Control = Me.CtlYesNoLabel53
        Me.LayoutControlItem63.CustomizationFormText = "LayoutControlItem63"
        Me.LayoutControlItem63.Location = New System.Drawing.Point(0, 859)
        Me.LayoutControlItem63.Name = "LayoutControlItem63"
        Me.LayoutControlItem63.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem63.Text = "LayoutControlItem63"
        Me.LayoutControlItem63.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem63.TextToControlDistance = 0
        Me.LayoutControlItem63.TextVisible = False
        '
        'LayoutControlItem62
        '
        Me.LayoutControlItem62.Control = Me.CtlYesNoLabel52
        Me.LayoutControlItem62.CustomizationFormText = "LayoutControlItem62"
        Me.LayoutControlItem62.Location = New System.Drawing.Point(0, 889)
        Me.LayoutControlItem62.Name = "LayoutControlItem62"
        Me.LayoutControlItem62.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem62.Text = "LayoutControlItem62"
        Me.LayoutControlItem62.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem62.TextToControlDistance = 0
        Me.LayoutControlItem62.TextVisible = False
        '
        'LayoutControlItem61
        '
        Me.LayoutControlItem61.Control = Me.CtlYesNoLabel51
        Me.LayoutControlItem61.CustomizationFormText = "LayoutControlItem61"
        Me.LayoutControlItem61.Location = New System.Drawing.Point(0, 919)
        Me.LayoutControlItem61.Name = "LayoutControlItem61"
        Me.LayoutControlItem61.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem61.Text = "LayoutControlItem61"
        Me.LayoutControlItem61.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem61.TextToControlDistance = 0
        Me.LayoutControlItem61.TextVisible = False
        '
        'LayoutControlItem60
        '
        Me.LayoutControlItem60.Control = Me.CtlYesNoLabel50
        Me.LayoutControlItem60.CustomizationFormText = "LayoutControlItem60"
        Me.LayoutControlItem60.Location = New System.Drawing.Point(0, 949)
        Me.LayoutControlItem60.Name = "LayoutControlItem60"
        Me.LayoutControlItem60.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem60.Text = "LayoutControlItem60"
        Me.LayoutControlItem60.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem60.TextToControlDistance = 0
        Me.LayoutControlItem60.TextVisible = False
        '
        'LayoutControlItem59
        '
        Me.LayoutControlItem59.Control = Me.CtlYesNoLabel49
        Me.LayoutControlItem59.CustomizationFormText = "LayoutControlItem59"
        Me.LayoutControlItem59.Location = New System.Drawing.Point(0, 979)
        Me.LayoutControlItem59.Name = "LayoutControlItem59"
        Me.LayoutControlItem59.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem59.Text = "LayoutControlItem59"
        Me.LayoutControlItem59.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem59.TextToControlDistance = 0
        Me.LayoutControlItem59.TextVisible = False
        '
        'LayoutControlItem58
        '
        Me.LayoutControlItem58.Control = Me.CtlYesNoLabel48
        Me.LayoutControlItem58.CustomizationFormText = "LayoutControlItem58"
        Me.LayoutControlItem58.Location = New System.Drawing.Point(0, 1009)
        Me.LayoutControlItem58.Name = "LayoutControlItem58"
        Me.LayoutControlItem58.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem58.Text = "LayoutControlItem58"
        Me.LayoutControlItem58.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem58.TextToControlDistance = 0
        Me.LayoutControlItem58.TextVisible = False
        '
        'LayoutControlItem57
        '
        Me.LayoutControlItem57.Control = Me.CtlYesNoLabel47
        Me.LayoutControlItem57.CustomizationFormText = "LayoutControlItem57"
        Me.LayoutControlItem57.Location = New System.Drawing.Point(0, 1039)
        Me.LayoutControlItem57.Name = "LayoutControlItem57"
        Me.LayoutControlItem57.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem57.Text = "LayoutControlItem57"
        Me.LayoutControlItem57.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem57.TextToControlDistance = 0
        Me.LayoutControlItem57.TextVisible = False
        '
        'LayoutControlItem56
        '
        Me.LayoutControlItem56.Control = Me.CtlYesNoLabel46
        Me.LayoutControlItem56.CustomizationFormText = "LayoutControlItem56"
        Me.LayoutControlItem56.Location = New System.Drawing.Point(0, 1069)
        Me.LayoutControlItem56.Name = "LayoutControlItem56"
        Me.LayoutControlItem56.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem56.Text = "LayoutControlItem56"
        Me.LayoutControlItem56.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem56.TextToControlDistance = 0
        Me.LayoutControlItem56.TextVisible = False
        '
        'LayoutControlItem55
        '
        Me.LayoutControlItem55.Control = Me.CtlYesNoLabel45
        Me.LayoutControlItem55.CustomizationFormText = "LayoutControlItem55"
        Me.LayoutControlItem55.Location = New System.Drawing.Point(0, 1099)
        Me.LayoutControlItem55.Name = "LayoutControlItem55"
        Me.LayoutControlItem55.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem55.Text = "LayoutControlItem55"
        Me.LayoutControlItem55.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem55.TextToControlDistance = 0
        Me.LayoutControlItem55.TextVisible = False
        '
        'LayoutControlItem54
        '
        Me.LayoutControlItem54.Control = Me.CtlYesNoLabel44
        Me.LayoutControlItem54.CustomizationFormText = "LayoutControlItem54"
        Me.LayoutControlItem54.Location = New System.Drawing.Point(0, 1129)
        Me.LayoutControlItem54.Name = "LayoutControlItem54"
        Me.LayoutControlItem54.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem54.Text = "LayoutControlItem54"
        Me.LayoutControlItem54.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem54.TextToControlDistance = 0
        Me.LayoutControlItem54.TextVisible = False
        '
        'LayoutControlItem53
        '
        Me.LayoutControlItem53.Control = Me.CtlYesNoLabel43
        Me.LayoutControlItem53.CustomizationFormText = "LayoutControlItem53"
        Me.LayoutControlItem53.Location = New System.Drawing.Point(0, 1159)
        Me.LayoutControlItem53.Name = "LayoutControlItem53"
        Me.LayoutControlItem53.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem53.Text = "LayoutControlItem53"
        Me.LayoutControlItem53.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem53.TextToControlDistance = 0
        Me.LayoutControlItem53.TextVisible = False
        '
        'LayoutControlItem52
        '
        Me.LayoutControlItem52.Control = Me.CtlYesNoLabel42
        Me.LayoutControlItem52.CustomizationFormText = "LayoutControlItem52"
        Me.LayoutControlItem52.Location = New System.Drawing.Point(0, 1189)
        Me.LayoutControlItem52.Name = "LayoutControlItem52"
        Me.LayoutControlItem52.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem52.Text = "LayoutControlItem52"
        Me.LayoutControlItem52.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem52.TextToControlDistance = 0
        Me.LayoutControlItem52.TextVisible = False
        '
        'LayoutControlItem51
        '
        Me.LayoutControlItem51.Control = Me.CtlYesNoLabel41
        Me.LayoutControlItem51.CustomizationFormText = "LayoutControlItem51"
        Me.LayoutControlItem51.Location = New System.Drawing.Point(0, 1219)
        Me.LayoutControlItem51.Name = "LayoutControlItem51"
        Me.LayoutControlItem51.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem51.Text = "LayoutControlItem51"
        Me.LayoutControlItem51.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem51.TextToControlDistance = 0
        Me.LayoutControlItem51.TextVisible = False
        '
        'LayoutControlItem50
        '
        Me.LayoutControlItem50.Control = Me.CtlYesNoLabel40
        Me.LayoutControlItem50.CustomizationFormText = "LayoutControlItem50"
        Me.LayoutControlItem50.Location = New System.Drawing.Point(0, 1249)
        Me.LayoutControlItem50.Name = "LayoutControlItem50"
        Me.LayoutControlItem50.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem50.Text = "LayoutControlItem50"
        Me.LayoutControlItem50.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem50.TextToControlDistance = 0
        Me.LayoutControlItem50.TextVisible = False
        '
        'LayoutControlItem46
        '
        Me.LayoutControlItem46.Control = Me.CtlYesNoLabel39
        Me.LayoutControlItem46.CustomizationFormText = "LayoutControlItem46"
        Me.LayoutControlItem46.Location = New System.Drawing.Point(0, 1279)
        Me.LayoutControlItem46.Name = "LayoutControlItem46"
        Me.LayoutControlItem46.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem46.Text = "LayoutControlItem46"
        Me.LayoutControlItem46.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem46.TextToControlDistance = 0
        Me.LayoutControlItem46.TextVisible = False
        '
        'LayoutControlItem45
        '
        Me.LayoutControlItem45.Control = Me.CtlYesNoLabel38
        Me.LayoutControlItem45.CustomizationFormText = "LayoutControlItem45"
        Me.LayoutControlItem45.Location = New System.Drawing.Point(0, 1309)
        Me.LayoutControlItem45.Name = "LayoutControlItem45"
        Me.LayoutControlItem45.Size = New System.Drawing.Size(963, 30)
        Me.LayoutControlItem45.Text = "LayoutControlItem45"
        Me.LayoutControlItem45.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem45.TextToControlDistance = 0
        Me.LayoutControlItem45.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.CtlYesNoLabelMemo1
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 1339)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(963, 66)
        Me.LayoutControlItem3.Text = "LayoutControlItem3"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem77
        '
        Me.LayoutControlItem77.Control = Me.CtlYesNoLabelMemo3
        Me.LayoutControlItem77.CustomizationFormText = "LayoutControlItem77"
        Me.LayoutControlItem77.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem77.Name = "LayoutControlItem77"
        Me.LayoutControlItem77.Size = New System.Drawing.Size(963, 66)
        Me.LayoutControlItem77.Text = "LayoutControlItem77"
        Me.LayoutControlItem77.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem77.TextToControlDistance = 0
        Me.LayoutControlItem77.TextVisible = False
        '
        'LayoutControlItem78
        '
        Me.LayoutControlItem78.Control = Me.CtlYesNoLabelMemo4
        Me.LayoutControlItem78.CustomizationFormText = "LayoutControlItem78"
        Me.LayoutControlItem78.Location = New System.Drawing.Point(0, 66)
        Me.LayoutControlItem78.Name = "LayoutControlItem78"
        Me.LayoutControlItem78.Size = New System.Drawing.Size(963, 66)
        Me.LayoutControlItem78.Text = "LayoutControlItem78"
        Me.LayoutControlItem78.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem78.TextToControlDistance = 0
        Me.LayoutControlItem78.TextVisible = False
        '
        'LayoutControlItem79
        '
        Me.LayoutControlItem79.Control = Me.CtlYesNoLabelMemo5
        Me.LayoutControlItem79.CustomizationFormText = "LayoutControlItem79"
        Me.LayoutControlItem79.Location = New System.Drawing.Point(0, 132)
        Me.LayoutControlItem79.Name = "LayoutControlItem79"
        Me.LayoutControlItem79.Size = New System.Drawing.Size(963, 66)
        Me.LayoutControlItem79.Text = "LayoutControlItem79"
        Me.LayoutControlItem79.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem79.TextToControlDistance = 0
        Me.LayoutControlItem79.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.CtlYesNoLabelMemo6
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 264)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(963, 66)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.CtlYesNoDateMemo1
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 198)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(0, 66)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(104, 66)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(963, 66)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.Text = "LayoutControlItem2"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'ctlIstorikoIatrikoVold
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControlMainIatriko)
        Me.Name = "ctlIstorikoIatrikoVold"
        Me.Size = New System.Drawing.Size(983, 1425)
        CType(Me.LayoutControlMainIatriko, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlMainIatriko.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem77, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem78, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem79, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
