<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigPlugin_Dranozo01
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigPlugin_Dranozo01))
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lbl_Description = New System.Windows.Forms.Label()
        Me.txt_Repertoire = New CalreVo.Controls.VSTextBox()
        Me.btn_Test_Fichier = New System.Windows.Forms.Button()
        Me.txt_Nom_Fichier = New CalreVo.Controls.VSTextBox()
        Me.lbl_Repertoire = New System.Windows.Forms.Label()
        Me.txt_NbJoursExport = New CalreVo.Controls.VSTextBox()
        Me.lbl_Version = New System.Windows.Forms.Label()
        Me.txt_JourDebutExport = New CalreVo.Controls.VSTextBox()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(513, 262)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(87, 23)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Annuler"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(399, 262)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lbl_Description
        '
        Me.lbl_Description.AutoSize = True
        Me.lbl_Description.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Description.Location = New System.Drawing.Point(37, 31)
        Me.lbl_Description.Name = "lbl_Description"
        Me.lbl_Description.Size = New System.Drawing.Size(22, 13)
        Me.lbl_Description.TabIndex = 0
        Me.lbl_Description.Text = "xxx"
        '
        'txt_Repertoire
        '
        Me.txt_Repertoire.Autoscaling = True
        Me.txt_Repertoire.BoxLeft = 20
        Me.txt_Repertoire.BoxWidth = 577
        Me.txt_Repertoire.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_Repertoire.LabelUnderLine = False
        Me.txt_Repertoire.LbtnImage = CType(resources.GetObject("txt_Repertoire.LbtnImage"), System.Drawing.Image)
        Me.txt_Repertoire.LbtnVisible = True
        Me.txt_Repertoire.Location = New System.Drawing.Point(12, 89)
        Me.txt_Repertoire.MinValue = -2147483648
        Me.txt_Repertoire.Name = "txt_Repertoire"
        Me.txt_Repertoire.RbtnImage = CType(resources.GetObject("txt_Repertoire.RbtnImage"), System.Drawing.Image)
        Me.txt_Repertoire.RbtnVisible = True
        Me.txt_Repertoire.ShowTooltipOnText = True
        Me.txt_Repertoire.Size = New System.Drawing.Size(597, 20)
        Me.txt_Repertoire.TabIndex = 1
        Me.txt_Repertoire.ToolTipLButton = ""
        Me.txt_Repertoire.ToolTipRButton = ""
        Me.txt_Repertoire.ToolTipRButton2 = ""
        '
        'btn_Test_Fichier
        '
        Me.btn_Test_Fichier.Location = New System.Drawing.Point(173, 118)
        Me.btn_Test_Fichier.Name = "btn_Test_Fichier"
        Me.btn_Test_Fichier.Size = New System.Drawing.Size(256, 23)
        Me.btn_Test_Fichier.TabIndex = 2
        Me.btn_Test_Fichier.Text = "Vérifier les droits en écriture dans ce répertoire"
        Me.btn_Test_Fichier.UseVisualStyleBackColor = True
        '
        'txt_Nom_Fichier
        '
        Me.txt_Nom_Fichier.Autoscaling = True
        Me.txt_Nom_Fichier.BackColor = System.Drawing.Color.Transparent
        Me.txt_Nom_Fichier.BoxWidth = 163
        Me.txt_Nom_Fichier.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_Nom_Fichier.LabelText = "Nom du fichier :"
        Me.txt_Nom_Fichier.Location = New System.Drawing.Point(16, 160)
        Me.txt_Nom_Fichier.MinValue = -2147483648
        Me.txt_Nom_Fichier.Name = "txt_Nom_Fichier"
        Me.txt_Nom_Fichier.ShowTooltipOnText = True
        Me.txt_Nom_Fichier.Size = New System.Drawing.Size(413, 20)
        Me.txt_Nom_Fichier.TabIndex = 3
        Me.txt_Nom_Fichier.ToolTipLButton = ""
        Me.txt_Nom_Fichier.ToolTipRButton = ""
        Me.txt_Nom_Fichier.ToolTipRButton2 = ""
        '
        'lbl_Repertoire
        '
        Me.lbl_Repertoire.AutoSize = True
        Me.lbl_Repertoire.Location = New System.Drawing.Point(16, 70)
        Me.lbl_Repertoire.Name = "lbl_Repertoire"
        Me.lbl_Repertoire.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Repertoire.TabIndex = 8
        Me.lbl_Repertoire.Text = "Répertoire de sortie :"
        '
        'txt_NbJoursExport
        '
        Me.txt_NbJoursExport.Autoscaling = True
        Me.txt_NbJoursExport.BackColor = System.Drawing.Color.Transparent
        Me.txt_NbJoursExport.BoxDataType = CalreVo.Controls.eTextBoxDataType.Integer
        Me.txt_NbJoursExport.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_NbJoursExport.LabelText = "Nombre de jours d'export :"
        Me.txt_NbJoursExport.Location = New System.Drawing.Point(16, 212)
        Me.txt_NbJoursExport.MinValue = -2147483648
        Me.txt_NbJoursExport.Name = "txt_NbJoursExport"
        Me.txt_NbJoursExport.ShowTooltipOnText = True
        Me.txt_NbJoursExport.Size = New System.Drawing.Size(413, 20)
        Me.txt_NbJoursExport.TabIndex = 9
        Me.txt_NbJoursExport.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_NbJoursExport.ToolTipLButton = ""
        Me.txt_NbJoursExport.ToolTipRButton = ""
        Me.txt_NbJoursExport.ToolTipRButton2 = ""
        '
        'lbl_Version
        '
        Me.lbl_Version.AutoSize = True
        Me.lbl_Version.Location = New System.Drawing.Point(452, 232)
        Me.lbl_Version.Name = "lbl_Version"
        Me.lbl_Version.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Version.TabIndex = 10
        Me.lbl_Version.Text = "Version : X.X.X"
        '
        'txt_JourDebutExport
        '
        Me.txt_JourDebutExport.Autoscaling = True
        Me.txt_JourDebutExport.BackColor = System.Drawing.Color.Transparent
        Me.txt_JourDebutExport.BoxDataType = CalreVo.Controls.eTextBoxDataType.Integer
        Me.txt_JourDebutExport.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_JourDebutExport.LabelText = "Jour de début de l'export :"
        Me.txt_JourDebutExport.Location = New System.Drawing.Point(16, 186)
        Me.txt_JourDebutExport.MinValue = -2147483648
        Me.txt_JourDebutExport.Name = "txt_JourDebutExport"
        Me.txt_JourDebutExport.ShowTooltipOnText = True
        Me.txt_JourDebutExport.Size = New System.Drawing.Size(413, 20)
        Me.txt_JourDebutExport.TabIndex = 11
        Me.txt_JourDebutExport.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_JourDebutExport.ToolTipLButton = ""
        Me.txt_JourDebutExport.ToolTipRButton = ""
        Me.txt_JourDebutExport.ToolTipRButton2 = ""
        Me.txt_JourDebutExport.ZeroValue = CalreVo.Controls.eTextBoxZero.Allowed
        '
        'frmConfigPlugin_Dranozo01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(617, 297)
        Me.Controls.Add(Me.txt_JourDebutExport)
        Me.Controls.Add(Me.lbl_Version)
        Me.Controls.Add(Me.txt_NbJoursExport)
        Me.Controls.Add(Me.lbl_Repertoire)
        Me.Controls.Add(Me.txt_Nom_Fichier)
        Me.Controls.Add(Me.btn_Test_Fichier)
        Me.Controls.Add(Me.txt_Repertoire)
        Me.Controls.Add(Me.lbl_Description)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigPlugin_Dranozo01"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration du Plugin"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lbl_Description As System.Windows.Forms.Label
    Friend WithEvents txt_Repertoire As CalreVo.Controls.VSTextBox
    Friend WithEvents btn_Test_Fichier As System.Windows.Forms.Button
    Friend WithEvents txt_Nom_Fichier As CalreVo.Controls.VSTextBox
    Friend WithEvents lbl_Repertoire As Label
    Friend WithEvents txt_NbJoursExport As CalreVo.Controls.VSTextBox
    Friend WithEvents lbl_Version As System.Windows.Forms.Label
    Friend WithEvents txt_JourDebutExport As CalreVo.Controls.VSTextBox
End Class
