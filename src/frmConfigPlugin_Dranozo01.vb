Imports Interfaces

''' <summary>
''' Plugin configuration dialog. Configuration holds the incoming XML string and is replaced only
''' when OK passes every check, so on Cancel the caller gets back the string it passed in.
''' </summary>
Public Class frmConfigPlugin_Dranozo01
    Implements IDirectPlanningPluginForm

    ' ====================================================================================================
    ' Formulaire de saisie de la config du plugin - Déclarations Propriétés  --------------------
    ' ====================================================================================================

    Public Property Configuration As String Implements IDirectPlanningPluginForm.Configuration

    ''' <summary>
    ''' The plugin instance does the input checks and reports the reason for a failure through its
    ''' Message property.
    ''' </summary>
    Private _oPlugin As New claPlugin_Dranozo01 'plugin lui-même -> fonctions de controle de saisie
    Private _oXML_Origine As claXMLConfigPlugin_Dranozo01 ' Objet XML de config du plugin extrait du XML de la BDD et stocké dans Configuration - ce que l'on a en entrée du plugin
    Private _oXML_Modifie As claXMLConfigPlugin_Dranozo01 ' Nouvelle config du plugin, construite à partir du formulaire - ce qu'on retournera en sortie

    Private _FSManager As CalreVo.Kernel.ClaFileSystemManager

    ' ====================================================================================================
    ' Formulaire de saisie de la config du plugin  - METHODES ET FONCTIONS IMPLEMENTATION INTERFACE  --------------------
    ' ====================================================================================================

    Public Sub Configurer(Config As String) Implements IDirectPlanningPluginForm.Configurer
        Configuration = Config
        Me.Text += " : " & _oPlugin.Libelle
        Me.lbl_Description.Text = _oPlugin.Description
        lbl_Version.Text = "Version : " & _oPlugin.Version

        _FSManager = New CalreVo.Kernel.ClaFileSystemManager

        Formulaire_Saisie_Initialiser()
        Formulaire_Saisie_Charger()
    End Sub

    Public Function Afficher() As System.Windows.Forms.DialogResult Implements IDirectPlanningPluginForm.Afficher
        Return Me.ShowDialog
    End Function

    Public Sub Supprimer() Implements IDirectPlanningPluginForm.Supprimer
        ' The form is disposed here and must not be shown again afterwards.
        Me.Dispose()
    End Sub

    ' ====================================================================================================
    ' Formulaire de saisie de la config du plugin   - METHODES ET FONCTIONS INTERFACE UTILISATEUR --------------------
    ' ====================================================================================================

    ' Initialisation champs interface utilisateur - RAF
    Private Sub Formulaire_Saisie_Initialiser()

    End Sub

    ' Chargement des données issues du XML dans les champs interface utilisateur
    Private Sub Formulaire_Saisie_Charger()

        'Récupération du XML de configuration de la DP en base pour le plugin en cours
        Dim oXMLStream As New CalreVo.Kernel.claXmlStream

        _oXML_Origine = New claXMLConfigPlugin_Dranozo01
        'Désérialisation du XML en entrée
        Try
            ' A missing or unreadable configuration does not block the dialog: any deserialization
            ' error falls back to a default object, so the fields open with its values.
            oXMLStream.Deserialiser(Me.Configuration, _oXML_Origine)
        Catch
            _oXML_Origine = New claXMLConfigPlugin_Dranozo01
        End Try

        'Chargement des données extraites du xml afin de les afficher dans les différents champs
        txt_Repertoire.BoxText = _oXML_Origine.Repertoire_Sortie
        txt_Nom_Fichier.BoxText = _oXML_Origine.Nom_Fichier
        txt_NbJoursExport.Value = _oXML_Origine.NbJourExport
        txt_JourDebutExport.Value = _oXML_Origine.NumJourDebut
    End Sub

    ' Enregistrement des informations saisies par l'utilisateur dans la BDD
    Private Function Formulaire_Saisie_Enregistrer() As Boolean
        'Controler les données de saisie
        If Not Formulaire_Controler_Repertoire(True) Then Return False
        ' The folder check must run first. It rewrites txt_Repertoire to its UNC form, and the
        ' configuration built next reads that box, so the saved path is the UNC one, not the typed
        ' one.
        If Not Formulaire_Controler_Saisie() Then Return False

        Dim oXMLStream As New CalreVo.Kernel.claXmlStream

        'Générer le XML de configuration à partir des données saisies dans l'écran et retourner en sortie
        Configuration = oXMLStream.Serialiser(_oXML_Modifie)

        Return True
    End Function

    Private Function Formulaire_Controler_Saisie() As Boolean

        'Gestion plus complexe  des controles de saisie
        _oXML_Modifie = New claXMLConfigPlugin_Dranozo01
        _oXML_Modifie.Repertoire_Sortie = txt_Repertoire.BoxText
        _oXML_Modifie.Nom_Fichier = txt_Nom_Fichier.BoxText
        _oXML_Modifie.NbJourExport = CInt(txt_NbJoursExport.Value)
        _oXML_Modifie.NumJourDebut = CInt(txt_JourDebutExport.Value)

        ' When the plugin rejects the input without a message, a generic error is shown instead of
        ' an empty box.
        If Not _oPlugin.Controler_Configuration(_oXML_Modifie) Then
            If String.IsNullOrWhiteSpace(_oPlugin.Message) Then
                MessageBox.Show(Me, "Echec du controle de saisie", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(Me, _oPlugin.Message, String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' p_muet only hides the success message. Errors are always shown, so callers passing True
    ''' still give the user the reason for a failure.
    ''' </summary>
    Private Function Formulaire_Controler_Repertoire(p_muet As Boolean) As Boolean

        Dim l_répertoire_UNC As String = ""
        Dim l_message As String = String.Empty
        Dim l_OK As Boolean = True

        If String.IsNullOrWhiteSpace(txt_Repertoire.BoxText) Then
            l_message = "Le répertoire n'est pas renseigné.  Veuillez choisir un chemin valide."
            l_OK = False
        End If

        If l_OK Then
            If Not _FSManager.TryConvertToUNC(txt_Repertoire.BoxText, l_répertoire_UNC) Then
                ' A failed UNC conversion on a folder that exists means a local folder that is not
                ' shared. Otherwise the path itself is rejected.
                If My.Computer.FileSystem.DirectoryExists(txt_Repertoire.BoxText) Then
                    l_message = "Ce répertoire n'est pas partagé."
                Else
                    l_message = "Ce répertoire n'est pas un chemin UNC valide."
                End If
                l_OK = False
            End If
        End If

        If l_OK Then
            ' The box is overwritten with the UNC path before the write check, so the plugin
            ' checks, and the form keeps, the shared form of the folder.
            txt_Repertoire.BoxText = l_répertoire_UNC
            If Not _oPlugin.Controler_Repertoire(txt_Repertoire.BoxText) Then
                l_message = _oPlugin.Message
                l_OK = False
            End If
        End If

        If l_OK Then
            If Not p_muet Then
                MessageBox.Show(Me, "Test réussi. Vous avez l'autorisation d'écrire dans ce répertoire.", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return True
        Else
            If String.IsNullOrWhiteSpace(l_message) Then
                MessageBox.Show(Me, "Echec du controle de saisie", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(Me, l_message, String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If
    End Function

    Private Sub txt_Repertoire_LeftButtonClick(sender As Object, e As EventArgs) Handles txt_Repertoire.LeftButtonClick

        ' Vérification si répertoire bien existant
        If Not IO.Directory.Exists(txt_Repertoire.BoxText) Then
            MessageBox.Show(Me, "Le répertoire n'existe pas", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The path is quoted so folders with spaces open as one argument.
        Shell("explorer """ & txt_Repertoire.BoxText & """", AppWinStyle.NormalFocus)
    End Sub

    Private Sub txt_Repertoire_RightButtonClick(sender As Object, e As EventArgs) Handles txt_Repertoire.RightButtonClick
        Dim ofrmBrowse As New FolderBrowserDialog
        ofrmBrowse.SelectedPath = txt_Repertoire.BoxText
        ofrmBrowse.Description = "Choisissez le répertoire de sortie des fichiers"

        If ofrmBrowse.ShowDialog = Windows.Forms.DialogResult.OK Then
            txt_Repertoire.BoxText = ofrmBrowse.SelectedPath
            ' The check after browsing is silent on success. Focus moves to the file name only
            ' when the folder passes; on failure the error is shown and focus stays.
            If Me.Formulaire_Controler_Repertoire(True) Then
                Me.txt_Nom_Fichier.Select()
                Me.txt_Nom_Fichier.Focus()
            End If
        End If

        ofrmBrowse.Dispose()
        ofrmBrowse = Nothing
    End Sub

    Private Sub btn_Test_Fichier_Click(sender As Object, e As EventArgs) Handles btn_Test_Fichier.Click
        Me.Formulaire_Controler_Repertoire(False)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Enregistrement si  contrôles de saisie valides
        If Formulaire_Saisie_Enregistrer() Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


End Class
