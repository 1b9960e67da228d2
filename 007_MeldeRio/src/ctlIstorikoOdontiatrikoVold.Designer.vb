<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlIstorikoOdontiatrikoVold
    Inherits ctlIstorikoBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LayoutControlMainOdontiatriko = New DevExpress.XtraLayout.LayoutControl()
        Me.CtlDynamicLabelCombo1 = New MeldeRio.ctlDynamicLabelCombo()
        Me.CtlYesNoLabel2 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel1 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel64 = New MeldeRio.ctlYesNoLabel()
        Me.CtlLabelMemo2 = New MeldeRio.ctlLabelMemo()
        Me.CtlLabelMemo1 = New MeldeRio.ctlLabelMemo()
        Me.CtlYesNoLabel63 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel62 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel61 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel60 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel59 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel58 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel57 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel56 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel55 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel37 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel36 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel35 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabel34 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabelDate1 = New MeldeRio.ctlYesNoLabelDate()
        Me.CtlYesNoLabel31 = New MeldeRio.ctlYesNoLabel()
        Me.CtlYesNoLabelMemo2 = New MeldeRio.ctlYesNoLabelMemo()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem40 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem41 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem42 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem43 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem44 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem47 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem48 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem49 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem65 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem66 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem67 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem68 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem69 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem70 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem71 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem72 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem73 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem74 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem76 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CtlYesNoLabelRadioDynamic1 = New MeldeRio.ctlYesNoLabelRadioDynamic()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControlMainOdontiatriko, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlMainOdontiatriko.SuspendLayout()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CtlYesNoLabelRadioDynamic1.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlMainOdontiatriko
        '
        Me.LayoutControlMainOdontiatriko.AutoScroll = False
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabelRadioDynamic1)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlDynamicLabelCombo1)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel2)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel1)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel64)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlLabelMemo2)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlLabelMemo1)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel63)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel62)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel61)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel60)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel59)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel58)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel57)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel56)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel55)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel37)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel36)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel35)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel34)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabelDate1)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabel31)
        Me.LayoutControlMainOdontiatriko.Controls.Add(Me.CtlYesNoLabelMemo2)
        Me.LayoutControlMainOdontiatriko.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlMainOdontiatriko.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlMainOdontiatriko.Name = "LayoutControlMainOdontiatriko"
        Me.LayoutControlMainOdontiatriko.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1439, 201, 250, 350)
        Me.LayoutControlMainOdontiatriko.Root = Me.LayoutControlGroup3
        Me.LayoutControlMainOdontiatriko.Size = New System.Drawing.Size(714, 1200)
        Me.LayoutControlMainOdontiatriko.TabIndex = 1
        Me.LayoutControlMainOdontiatriko.Text = "LayoutControl1"
        '
        'CtlDynamicLabelCombo1
        '
        Me.CtlDynamicLabelCombo1.LableText = "mmmm"
        Me.CtlDynamicLabelCombo1.Location = New System.Drawing.Point(12, 12)
        Me.CtlDynamicLabelCombo1.MinimumSize = New System.Drawing.Size(0, 26)
        Me.CtlDynamicLabelCombo1.Name = "CtlDynamicLabelCombo1"
        Me.CtlDynamicLabelCombo1.Size = New System.Drawing.Size(690, 26)
        Me.CtlDynamicLabelCombo1.TabIndex = 28
        '
        'CtlYesNoLabel2
        '
        Me.CtlYesNoLabel2.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel2.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel2.LabelText = "saaaa aaaaa"
        Me.CtlYesNoLabel2.Location = New System.Drawing.Point(12, 372)
        Me.CtlYesNoLabel2.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel2.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel2.Name = "CtlYesNoLabel2"
        Me.CtlYesNoLabel2.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel2.TabIndex = 27
        '
        'CtlYesNoLabel1
        '
        Me.CtlYesNoLabel1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel1.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel1.LabelText = "LabelControl1"
        Me.CtlYesNoLabel1.Location = New System.Drawing.Point(12, 192)
        Me.CtlYesNoLabel1.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel1.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel1.Name = "CtlYesNoLabel1"
        Me.CtlYesNoLabel1.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel1.TabIndex = 24
        '
        'CtlYesNoLabel64
        '
        Me.CtlYesNoLabel64.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel64.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel64.LabelText = "Έχετε έντονη αιμορραγία μετά από εξαγωγές;"
        Me.CtlYesNoLabel64.Location = New System.Drawing.Point(12, 108)
        Me.CtlYesNoLabel64.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel64.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel64.Name = "CtlYesNoLabel64"
        Me.CtlYesNoLabel64.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel64.TabIndex = 23
        '
        'CtlLabelMemo2
        '
        Me.CtlLabelMemo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlLabelMemo2.LabelText = "Ποιό είναι το κύριο παράπονό σας για το στόμα ή τα δόντια σας;"
        Me.CtlLabelMemo2.Location = New System.Drawing.Point(12, 795)
        Me.CtlLabelMemo2.MaximumSize = New System.Drawing.Size(99999, 65)
        Me.CtlLabelMemo2.MinimumSize = New System.Drawing.Size(200, 65)
        Me.CtlLabelMemo2.Name = "CtlLabelMemo2"
        Me.CtlLabelMemo2.Size = New System.Drawing.Size(690, 65)
        Me.CtlLabelMemo2.TabIndex = 21
        '
        'CtlLabelMemo1
        '
        Me.CtlLabelMemo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlLabelMemo1.LabelText = "Εν συντομία αναφέρετε τα αισθήματά σας για τις οδοντοστοιχείες"
        Me.CtlLabelMemo1.Location = New System.Drawing.Point(12, 726)
        Me.CtlLabelMemo1.MaximumSize = New System.Drawing.Size(99999, 65)
        Me.CtlLabelMemo1.MinimumSize = New System.Drawing.Size(200, 65)
        Me.CtlLabelMemo1.Name = "CtlLabelMemo1"
        Me.CtlLabelMemo1.Size = New System.Drawing.Size(690, 65)
        Me.CtlLabelMemo1.TabIndex = 20
        '
        'CtlYesNoLabel63
        '
        Me.CtlYesNoLabel63.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel63.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel63.LabelText = "Χρησιμοποιείτε άλλα μέσα στοματικής υγιεινής (π.χ. οδοντικό νήμα, βουρτσάκια με" & _
            "σοδοντίων διαστημάτων);"
        Me.CtlYesNoLabel63.Location = New System.Drawing.Point(12, 696)
        Me.CtlYesNoLabel63.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel63.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel63.Name = "CtlYesNoLabel63"
        Me.CtlYesNoLabel63.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel63.TabIndex = 19
        '
        'CtlYesNoLabel62
        '
        Me.CtlYesNoLabel62.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel62.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel62.LabelText = "Χρησιμοποιείτε καθημερινά ανελλιπώς την οδοντόβουρτσα;"
        Me.CtlYesNoLabel62.Location = New System.Drawing.Point(12, 666)
        Me.CtlYesNoLabel62.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel62.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel62.Name = "CtlYesNoLabel62"
        Me.CtlYesNoLabel62.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel62.TabIndex = 18
        '
        'CtlYesNoLabel61
        '
        Me.CtlYesNoLabel61.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel61.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel61.LabelText = "Έίστε πρόθυμοι να συμμετάσχετε ενεργά στη θεραπεία της περιοδοντικής νόσου;"
        Me.CtlYesNoLabel61.Location = New System.Drawing.Point(12, 582)
        Me.CtlYesNoLabel61.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel61.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel61.Name = "CtlYesNoLabel61"
        Me.CtlYesNoLabel61.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel61.TabIndex = 17
        '
        'CtlYesNoLabel60
        '
        Me.CtlYesNoLabel60.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel60.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel60.LabelText = "Σας έχουν τροχίσει τα δόντια για να διορθώσουν τη δήξη σας (σύκλειση)"
        Me.CtlYesNoLabel60.Location = New System.Drawing.Point(12, 552)
        Me.CtlYesNoLabel60.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel60.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel60.Name = "CtlYesNoLabel60"
        Me.CtlYesNoLabel60.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel60.TabIndex = 16
        '
        'CtlYesNoLabel59
        '
        Me.CtlYesNoLabel59.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel59.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel59.LabelText = "Έχετε υποβληθεί σε θεραπεία για περιοδοντική νόσο;"
        Me.CtlYesNoLabel59.Location = New System.Drawing.Point(12, 522)
        Me.CtlYesNoLabel59.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel59.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel59.Name = "CtlYesNoLabel59"
        Me.CtlYesNoLabel59.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel59.TabIndex = 15
        '
        'CtlYesNoLabel58
        '
        Me.CtlYesNoLabel58.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel58.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel58.LabelText = "Ακούτε ήχους από την άρθρωση κατά την μάσηση;"
        Me.CtlYesNoLabel58.Location = New System.Drawing.Point(12, 492)
        Me.CtlYesNoLabel58.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel58.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel58.Name = "CtlYesNoLabel58"
        Me.CtlYesNoLabel58.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel58.TabIndex = 14
        '
        'CtlYesNoLabel57
        '
        Me.CtlYesNoLabel57.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel57.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel57.LabelText = "Συσσωρεύωνται τροφές μεταξύ των δοντιών σας;"
        Me.CtlYesNoLabel57.Location = New System.Drawing.Point(12, 462)
        Me.CtlYesNoLabel57.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel57.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel57.Name = "CtlYesNoLabel57"
        Me.CtlYesNoLabel57.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel57.TabIndex = 13
        '
        'CtlYesNoLabel56
        '
        Me.CtlYesNoLabel56.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel56.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel56.LabelText = "Αιμορραγούν τα ούλα σας;"
        Me.CtlYesNoLabel56.Location = New System.Drawing.Point(12, 432)
        Me.CtlYesNoLabel56.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel56.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel56.Name = "CtlYesNoLabel56"
        Me.CtlYesNoLabel56.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel56.TabIndex = 12
        '
        'CtlYesNoLabel55
        '
        Me.CtlYesNoLabel55.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel55.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel55.LabelText = "Κάνατε καθαρισμό πρόσφατα;"
        Me.CtlYesNoLabel55.Location = New System.Drawing.Point(12, 402)
        Me.CtlYesNoLabel55.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel55.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel55.Name = "CtlYesNoLabel55"
        Me.CtlYesNoLabel55.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel55.TabIndex = 11
        '
        'CtlYesNoLabel37
        '
        Me.CtlYesNoLabel37.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel37.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel37.LabelText = "Αντιμετωπίσατε έντονο πρήξιμο ή πόνο μετά από χειρουργική επέμβαση στο στόμα;"
        Me.CtlYesNoLabel37.Location = New System.Drawing.Point(12, 342)
        Me.CtlYesNoLabel37.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel37.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel37.Name = "CtlYesNoLabel37"
        Me.CtlYesNoLabel37.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel37.TabIndex = 10
        '
        'CtlYesNoLabel36
        '
        Me.CtlYesNoLabel36.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel36.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel36.LabelText = "Είστε ικανοποιημένοι από την εμφάνιση των δοντιών σας;"
        Me.CtlYesNoLabel36.Location = New System.Drawing.Point(12, 312)
        Me.CtlYesNoLabel36.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel36.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel36.Name = "CtlYesNoLabel36"
        Me.CtlYesNoLabel36.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel36.TabIndex = 9
        '
        'CtlYesNoLabel35
        '
        Me.CtlYesNoLabel35.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel35.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel35.LabelText = "Έχει κάποιο δόντι σας ευαισθησία στο κρύο ή στο γλυκό;"
        Me.CtlYesNoLabel35.Location = New System.Drawing.Point(12, 282)
        Me.CtlYesNoLabel35.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel35.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel35.Name = "CtlYesNoLabel35"
        Me.CtlYesNoLabel35.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel35.TabIndex = 8
        '
        'CtlYesNoLabel34
        '
        Me.CtlYesNoLabel34.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel34.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel34.LabelText = "Σφίγγετε ή τρίβετε τα δόντια σας;"
        Me.CtlYesNoLabel34.Location = New System.Drawing.Point(12, 252)
        Me.CtlYesNoLabel34.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel34.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel34.Name = "CtlYesNoLabel34"
        Me.CtlYesNoLabel34.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel34.TabIndex = 7
        '
        'CtlYesNoLabelDate1
        '
        Me.CtlYesNoLabelDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabelDate1.LabelText = "Έχετε βγάλει πρόσφατα οδοντιατρική ακτινογραφία; Αν ναί, πότε;"
        Me.CtlYesNoLabelDate1.Location = New System.Drawing.Point(12, 138)
        Me.CtlYesNoLabelDate1.MaximumSize = New System.Drawing.Size(99999, 45)
        Me.CtlYesNoLabelDate1.MinimumSize = New System.Drawing.Size(200, 45)
        Me.CtlYesNoLabelDate1.Name = "CtlYesNoLabelDate1"
        Me.CtlYesNoLabelDate1.Size = New System.Drawing.Size(690, 45)
        Me.CtlYesNoLabelDate1.TabIndex = 6
        '
        'CtlYesNoLabel31
        '
        Me.CtlYesNoLabel31.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CtlYesNoLabel31.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabel31.LabelText = "Είχατε ποτέ ανεπιθύμητες αντιδράσεις σε τοπική αναισθησία;"
        Me.CtlYesNoLabel31.Location = New System.Drawing.Point(12, 222)
        Me.CtlYesNoLabel31.MaximumSize = New System.Drawing.Size(999999, 26)
        Me.CtlYesNoLabel31.MinimumSize = New System.Drawing.Size(100, 26)
        Me.CtlYesNoLabel31.Name = "CtlYesNoLabel31"
        Me.CtlYesNoLabel31.Size = New System.Drawing.Size(690, 26)
        Me.CtlYesNoLabel31.TabIndex = 5
        '
        'CtlYesNoLabelMemo2
        '
        Me.CtlYesNoLabelMemo2.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CtlYesNoLabelMemo2.Appearance.Options.UseBorderColor = True
        Me.CtlYesNoLabelMemo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabelMemo2.LabelText = "Είχατε ποτέ κάποιο σοβαρό πρόβλημα με προηγούμενη οδοντιατρική θεραπεία; Αν ναί," & _
            " εξηγήστε"
        Me.CtlYesNoLabelMemo2.Location = New System.Drawing.Point(12, 42)
        Me.CtlYesNoLabelMemo2.MaximumSize = New System.Drawing.Size(9999, 62)
        Me.CtlYesNoLabelMemo2.MinimumSize = New System.Drawing.Size(300, 62)
        Me.CtlYesNoLabelMemo2.Name = "CtlYesNoLabelMemo2"
        Me.CtlYesNoLabelMemo2.Size = New System.Drawing.Size(690, 62)
        Me.CtlYesNoLabelMemo2.TabIndex = 4
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Root"
        Me.LayoutControlGroup3.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup3.GroupBordersVisible = False
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem40, Me.LayoutControlItem41, Me.EmptySpaceItem2, Me.LayoutControlItem42, Me.LayoutControlItem43, Me.LayoutControlItem44, Me.LayoutControlItem47, Me.LayoutControlItem48, Me.LayoutControlItem49, Me.LayoutControlItem65, Me.LayoutControlItem66, Me.LayoutControlItem67, Me.LayoutControlItem68, Me.LayoutControlItem69, Me.LayoutControlItem70, Me.LayoutControlItem71, Me.LayoutControlItem72, Me.LayoutControlItem73, Me.LayoutControlItem74, Me.LayoutControlItem76, Me.LayoutControlItem1, Me.LayoutControlItem4, Me.LayoutControlItem2, Me.LayoutControlItem3})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "Root"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(714, 1200)
        Me.LayoutControlGroup3.Text = "Root"
        Me.LayoutControlGroup3.TextVisible = False
        '
        'LayoutControlItem40
        '
        Me.LayoutControlItem40.Control = Me.CtlYesNoLabelMemo2
        Me.LayoutControlItem40.CustomizationFormText = "LayoutControlItem40"
        Me.LayoutControlItem40.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem40.Name = "LayoutControlItem40"
        Me.LayoutControlItem40.Size = New System.Drawing.Size(694, 66)
        Me.LayoutControlItem40.Text = "LayoutControlItem40"
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem40.TextToControlDistance = 0
        Me.LayoutControlItem40.TextVisible = False
        '
        'LayoutControlItem41
        '
        Me.LayoutControlItem41.Control = Me.CtlYesNoLabel31
        Me.LayoutControlItem41.CustomizationFormText = "LayoutControlItem41"
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 210)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem41.Text = "LayoutControlItem41"
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem41.TextToControlDistance = 0
        Me.LayoutControlItem41.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 852)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(434, 328)
        Me.EmptySpaceItem2.Text = "EmptySpaceItem2"
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem42
        '
        Me.LayoutControlItem42.Control = Me.CtlYesNoLabelDate1
        Me.LayoutControlItem42.CustomizationFormText = "LayoutControlItem42"
        Me.LayoutControlItem42.Location = New System.Drawing.Point(0, 126)
        Me.LayoutControlItem42.MaxSize = New System.Drawing.Size(0, 54)
        Me.LayoutControlItem42.MinSize = New System.Drawing.Size(104, 54)
        Me.LayoutControlItem42.Name = "LayoutControlItem42"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(694, 54)
        Me.LayoutControlItem42.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem42.Text = "LayoutControlItem42"
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem42.TextToControlDistance = 0
        Me.LayoutControlItem42.TextVisible = False
        '
        'LayoutControlItem43
        '
        Me.LayoutControlItem43.Control = Me.CtlYesNoLabel34
        Me.LayoutControlItem43.CustomizationFormText = "LayoutControlItem43"
        Me.LayoutControlItem43.Location = New System.Drawing.Point(0, 240)
        Me.LayoutControlItem43.Name = "LayoutControlItem43"
        Me.LayoutControlItem43.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem43.Text = "LayoutControlItem43"
        Me.LayoutControlItem43.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem43.TextToControlDistance = 0
        Me.LayoutControlItem43.TextVisible = False
        '
        'LayoutControlItem44
        '
        Me.LayoutControlItem44.Control = Me.CtlYesNoLabel35
        Me.LayoutControlItem44.CustomizationFormText = "LayoutControlItem44"
        Me.LayoutControlItem44.Location = New System.Drawing.Point(0, 270)
        Me.LayoutControlItem44.Name = "LayoutControlItem44"
        Me.LayoutControlItem44.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem44.Text = "LayoutControlItem44"
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem44.TextToControlDistance = 0
        Me.LayoutControlItem44.TextVisible = False
        '
        'LayoutControlItem47
        '
        Me.LayoutControlItem47.Control = Me.CtlYesNoLabel36
        Me.LayoutControlItem47.CustomizationFormText = "LayoutControlItem47"
        Me.LayoutControlItem47.Location = New System.Drawing.Point(0, 300)
        Me.LayoutControlItem47.Name = "LayoutControlItem47"
        Me.LayoutControlItem47.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem47.Text = "LayoutControlItem47"
        Me.LayoutControlItem47.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem47.TextToControlDistance = 0
        Me.LayoutControlItem47.TextVisible = False
        '
        'LayoutControlItem48
        '
        Me.LayoutControlItem48.Control = Me.CtlYesNoLabel37
        Me.LayoutControlItem48.CustomizationFormText = "LayoutControlItem48"
        Me.LayoutControlItem48.Location = New System.Drawing.Point(0, 330)
        Me.LayoutControlItem48.Name = "LayoutControlItem48"
        Me.LayoutControlItem48.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem48.Text = "LayoutControlItem48"
        Me.LayoutControlItem48.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem48.TextToControlDistance = 0
        Me.LayoutControlItem48.TextVisible = False
        '
        'LayoutControlItem49
        '
        Me.LayoutControlItem49.Control = Me.CtlYesNoLabel55
        Me.LayoutControlItem49.CustomizationFormText = "LayoutControlItem49"
        Me.LayoutControlItem49.Location = New System.Drawing.Point(0, 390)
        Me.LayoutControlItem49.Name = "LayoutControlItem49"
        Me.LayoutControlItem49.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem49.Text = "LayoutControlItem49"
        Me.LayoutControlItem49.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem49.TextToControlDistance = 0
        Me.LayoutControlItem49.TextVisible = False
        '
        'LayoutControlItem65
        '
        Me.LayoutControlItem65.Control = Me.CtlYesNoLabel56
        Me.LayoutControlItem65.CustomizationFormText = "LayoutControlItem65"
        Me.LayoutControlItem65.Location = New System.Drawing.Point(0, 420)
        Me.LayoutControlItem65.Name = "LayoutControlItem65"
        Me.LayoutControlItem65.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem65.Text = "LayoutControlItem65"
        Me.LayoutControlItem65.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem65.TextToControlDistance = 0
        Me.LayoutControlItem65.TextVisible = False
        '
        'LayoutControlItem66
        '
        Me.LayoutControlItem66.Control = Me.CtlYesNoLabel57
        Me.LayoutControlItem66.CustomizationFormText = "LayoutControlItem66"
        Me.LayoutControlItem66.Location = New System.Drawing.Point(0, 450)
        Me.LayoutControlItem66.Name = "LayoutControlItem66"
        Me.LayoutControlItem66.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem66.Text = "LayoutControlItem66"
        Me.LayoutControlItem66.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem66.TextToControlDistance = 0
        Me.LayoutControlItem66.TextVisible = False
        '
        'LayoutControlItem67
        '
        Me.LayoutControlItem67.Control = Me.CtlYesNoLabel58
        Me.LayoutControlItem67.CustomizationFormText = "LayoutControlItem67"
        Me.LayoutControlItem67.Location = New System.Drawing.Point(0, 480)
        Me.LayoutControlItem67.Name = "LayoutControlItem67"
        Me.LayoutControlItem67.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem67.Text = "LayoutControlItem67"
        Me.LayoutControlItem67.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem67.TextToControlDistance = 0
        Me.LayoutControlItem67.TextVisible = False
        '
        'LayoutControlItem68
        '
        Me.LayoutControlItem68.Control = Me.CtlYesNoLabel59
        Me.LayoutControlItem68.CustomizationFormText = "LayoutControlItem68"
        Me.LayoutControlItem68.Location = New System.Drawing.Point(0, 510)
        Me.LayoutControlItem68.Name = "LayoutControlItem68"
        Me.LayoutControlItem68.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem68.Text = "LayoutControlItem68"
        Me.LayoutControlItem68.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem68.TextToControlDistance = 0
        Me.LayoutControlItem68.TextVisible = False
        '
        'LayoutControlItem69
        '
        Me.LayoutControlItem69.Control = Me.CtlYesNoLabel60
        Me.LayoutControlItem69.CustomizationFormText = "LayoutControlItem69"
        Me.LayoutControlItem69.Location = New System.Drawing.Point(0, 540)
        Me.LayoutControlItem69.Name = "LayoutControlItem69"
        Me.LayoutControlItem69.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem69.Text = "LayoutControlItem69"
        Me.LayoutControlItem69.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem69.TextToControlDistance = 0
        Me.LayoutControlItem69.TextVisible = False
        '
        'LayoutControlItem70
        '
        Me.LayoutControlItem70.Control = Me.CtlYesNoLabel61
        Me.LayoutControlItem70.CustomizationFormText = "LayoutControlItem70"
        Me.LayoutControlItem70.Location = New System.Drawing.Point(0, 570)
        Me.LayoutControlItem70.Name = "LayoutControlItem70"
        Me.LayoutControlItem70.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem70.Text = "LayoutControlItem70"
        Me.LayoutControlItem70.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem70.TextToControlDistance = 0
        Me.LayoutControlItem70.TextVisible = False
        '
        'LayoutControlItem71
        '
        Me.LayoutControlItem71.Control = Me.CtlYesNoLabel62
        Me.LayoutControlItem71.CustomizationFormText = "LayoutControlItem71"
        Me.LayoutControlItem71.Location = New System.Drawing.Point(0, 654)
        Me.LayoutControlItem71.Name = "LayoutControlItem71"
        Me.LayoutControlItem71.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem71.Text = "LayoutControlItem71"
        Me.LayoutControlItem71.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem71.TextToControlDistance = 0
        Me.LayoutControlItem71.TextVisible = False
        '
        'LayoutControlItem72
        '
        Me.LayoutControlItem72.Control = Me.CtlYesNoLabel63
        Me.LayoutControlItem72.CustomizationFormText = "LayoutControlItem72"
        Me.LayoutControlItem72.Location = New System.Drawing.Point(0, 684)
        Me.LayoutControlItem72.Name = "LayoutControlItem72"
        Me.LayoutControlItem72.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem72.Text = "LayoutControlItem72"
        Me.LayoutControlItem72.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem72.TextToControlDistance = 0
        Me.LayoutControlItem72.TextVisible = False
        '
        'LayoutControlItem73
        '
        Me.LayoutControlItem73.Control = Me.CtlLabelMemo1
        Me.LayoutControlItem73.CustomizationFormText = "LayoutControlItem73"
        Me.LayoutControlItem73.Location = New System.Drawing.Point(0, 714)
        Me.LayoutControlItem73.Name = "LayoutControlItem73"
        Me.LayoutControlItem73.Size = New System.Drawing.Size(694, 69)
        Me.LayoutControlItem73.Text = "LayoutControlItem73"
        Me.LayoutControlItem73.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem73.TextToControlDistance = 0
        Me.LayoutControlItem73.TextVisible = False
        '
        'LayoutControlItem74
        '
        Me.LayoutControlItem74.Control = Me.CtlLabelMemo2
        Me.LayoutControlItem74.CustomizationFormText = "LayoutControlItem74"
        Me.LayoutControlItem74.Location = New System.Drawing.Point(0, 783)
        Me.LayoutControlItem74.Name = "LayoutControlItem74"
        Me.LayoutControlItem74.Size = New System.Drawing.Size(694, 69)
        Me.LayoutControlItem74.Text = "LayoutControlItem74"
        Me.LayoutControlItem74.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem74.TextToControlDistance = 0
        Me.LayoutControlItem74.TextVisible = False
        '
        'LayoutControlItem76
        '
        Me.LayoutControlItem76.Control = Me.CtlYesNoLabel64
        Me.LayoutControlItem76.CustomizationFormText = "LayoutControlItem76"
        Me.LayoutControlItem76.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem76.Name = "LayoutControlItem76"
        Me.LayoutControlItem76.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem76.Text = "LayoutControlItem76"
        Me.LayoutControlItem76.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem76.TextToControlDistance = 0
        Me.LayoutControlItem76.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.CtlYesNoLabel1
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 180)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.CtlYesNoLabel2
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 360)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem4.Text = "LayoutControlItem4"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.CtlDynamicLabelCombo1
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(694, 30)
        Me.LayoutControlItem2.Text = "LayoutControlItem2"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'CtlYesNoLabelRadioDynamic1
        '
        Me.CtlYesNoLabelRadioDynamic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlYesNoLabelRadioDynamic1.LabelText = "Επισκέπτεστε τον οδοντίατρο κάθε χρόνο για επανεξέταση; Αν ναί, πόσσες φορές το χ" & _
            "ρόνο;"
        Me.CtlYesNoLabelRadioDynamic1.Location = New System.Drawing.Point(12, 612)
        Me.CtlYesNoLabelRadioDynamic1.MinimumSize = New System.Drawing.Size(200, 50)
        Me.CtlYesNoLabelRadioDynamic1.Name = "CtlYesNoLabelRadioDynamic1"
        '
        '
        '
        Me.CtlYesNoLabelRadioDynamic1.RadioGroupCtrl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlYesNoLabelRadioDynamic1.RadioGroupCtrl.Location = New System.Drawing.Point(99, 24)
        Me.CtlYesNoLabelRadioDynamic1.RadioGroupCtrl.Name = "RadioGroup"
        Me.CtlYesNoLabelRadioDynamic1.RadioGroupCtrl.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.CtlYesNoLabelRadioDynamic1.RadioGroupCtrl.Properties.Appearance.Options.UseBackColor = True
        Me.CtlYesNoLabelRadioDynamic1.RadioGroupCtrl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.CtlYesNoLabelRadioDynamic1.RadioGroupCtrl.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "1"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "2"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "3"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "4")})
        Me.CtlYesNoLabelRadioDynamic1.RadioGroupCtrl.Size = New System.Drawing.Size(400, 24)
        Me.CtlYesNoLabelRadioDynamic1.RadioGroupCtrl.TabIndex = 23
        Me.CtlYesNoLabelRadioDynamic1.Size = New System.Drawing.Size(690, 50)
        Me.CtlYesNoLabelRadioDynamic1.TabIndex = 29
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.CtlYesNoLabelRadioDynamic1
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 600)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(694, 54)
        Me.LayoutControlItem3.Text = "LayoutControlItem3"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'ctlIstorikoOdontiatrikoVold
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControlMainOdontiatriko)
        Me.Name = "ctlIstorikoOdontiatrikoVold"
        Me.Size = New System.Drawing.Size(714, 1200)
        CType(Me.LayoutControlMainOdontiatriko, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlMainOdontiatriko.ResumeLayout(False)
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem76, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CtlYesNoLabelRadioDynamic1.RadioGroupCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControlMainOdontiatriko As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents CtlYesNoLabel64 As ctlYesNoLabel
    Friend WithEvents CtlLabelMemo2 As ctlLabelMemo
    Friend WithEvents CtlLabelMemo1 As ctlLabelMemo
    Friend WithEvents CtlYesNoLabel63 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel62 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel61 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel60 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel59 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel58 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel57 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel56 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel55 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel37 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel36 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel35 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel34 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabelDate1 As ctlYesNoLabelDate
    Friend WithEvents CtlYesNoLabel31 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabelMemo2 As ctlYesNoLabelMemo
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem40 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem41 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem42 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem43 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem44 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem47 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem48 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem49 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem65 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem66 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem67 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem68 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem69 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem70 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem71 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem72 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem73 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem74 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem76 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CtlYesNoLabel1 As ctlYesNoLabel
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CtlYesNoLabel2 As ctlYesNoLabel
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CtlDynamicLabelCombo1 As ctlDynamicLabelCombo
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CtlYesNoLabelRadioDynamic1 As ctlYesNoLabelRadioDynamic
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem

End Class
