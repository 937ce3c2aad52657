' The dialog's jobs, through the form as the host calls it (run with MONO_IOMAP=all, under a display).
Public Class FormulaireTests

    Private Shared ReadOnly _Dossier As String = NouveauDossier()

    ' A new empty folder under the temporary folder.
    Friend Shared Function NouveauDossier() As String
        ' GetRandomFileName makes each call a distinct new empty folder, and FullName gives its
        ' absolute path.
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
    End Function

    Private Shared Function Ouvrir(xml As String) As IDirectPlanningPluginForm
        Dim oForm As IDirectPlanningPluginForm = New frmConfigPlugin_Dranozo01
        oForm.Configurer(xml)
        Return oForm
    End Function

    Private Shared Function Boite(oForm As IDirectPlanningPluginForm, nom As String) As VSTextBox
        ' Only the form's direct children are searched by name, so a box inside a panel is not
        ' found, and the Nothing this gives fails at the first property read.
        Return CType(CType(oForm, Form).Controls(nom), VSTextBox)
    End Function

    ' Shows the dialog, clicks the named button once it is shown, and gives the dialog's result.
    Private Shared Function Cliquer(oForm As IDirectPlanningPluginForm, bouton As String) As DialogResult
        Dim f As Form = CType(oForm, Form)
        ' The click is made from the Shown handler, so it reaches the dialog while Afficher is
        ' running, and the test gets the result that button leads to.
        AddHandler f.Shown, Sub() CType(f.Controls(bouton), Button).PerformClick()
        Return oForm.Afficher()
    End Function

    Private Shared Function Xml(dossier As String, fichier As String, nbJours As Integer, jourDebut As Integer) As String
        ' The XML is built with the kernel serializer, so the form receives the same format that
        ' the OK test later reads back.
        Return New CalreVo.Kernel.claXmlStream().Serialiser(New claXMLConfigPlugin_Dranozo01 With {
            .Repertoire_Sortie = dossier, .Nom_Fichier = fichier, .NbJourExport = nbJours, .NumJourDebut = jourDebut})
    End Function

    <Fact>
    Public Sub Ouvrir_affiche_le_XML_et_le_plugin()
        Dim oForm = Ouvrir(Xml("\\srv\partage", "export.csv", 7, 2))
        Dim oPlugin As New claPlugin_Dranozo01
        Assert.Equal("Configuration du Plugin : " & oPlugin.Libelle, CType(oForm, Form).Text)
        Assert.Equal("Version : " & oPlugin.Version, CType(oForm, Form).Controls("lbl_Version").Text)
        Assert.Equal("\\srv\partage", Boite(oForm, "txt_Repertoire").BoxText)
        Assert.Equal("export.csv", Boite(oForm, "txt_Nom_Fichier").BoxText)
        ' Value parses the box text as an Integer, so the 7 and 2 from the XML come back as 7D and
        ' 2D.
        Assert.Equal(7D, Boite(oForm, "txt_NbJoursExport").Value)
        Assert.Equal(2D, Boite(oForm, "txt_JourDebutExport").Value)
        oForm.Supprimer()
    End Sub

    <Fact>
    Public Sub Ouvrir_un_XML_illisible_donne_une_nouvelle_configuration()
        ' Malformed XML makes the stub's Deserialiser throw, and the test expects the boxes to
        ' show a fresh configuration's values: an empty folder and 0 days.
        Dim oForm = Ouvrir("<pas du xml")
        Dim oNouvelle As New claXMLConfigPlugin_Dranozo01
        Assert.Equal(oNouvelle.Repertoire_Sortie, Boite(oForm, "txt_Repertoire").BoxText)
        Assert.Equal(CDec(oNouvelle.NbJourExport), Boite(oForm, "txt_NbJoursExport").Value)
        oForm.Supprimer()
    End Sub

    <Fact>
    Public Sub OK_rend_le_XML_avec_le_repertoire_UNC()
        Dim oForm = Ouvrir(Xml(_Dossier, "export.csv", 3, 0))
        Assert.Equal(DialogResult.OK, Cliquer(oForm, "Button1"))
        Dim oLu As claXMLConfigPlugin_Dranozo01 = Nothing
        ' Deserialiser assigns through ByRef and also returns the object, so oLu can start as
        ' Nothing and only its type matters.
        oLu = New CalreVo.Kernel.claXmlStream().Deserialiser(oForm.Configuration, oLu)
        ' For a temp folder /tmp/abc the expected value is \\tmp\abc: the leading slash is doubled
        ' and the others are turned round, as TryConvertToUNC does for a path starting with /.
        Assert.Equal("\" & _Dossier.Replace("/", "\"), oLu.Repertoire_Sortie)
        Assert.Equal("export.csv", oLu.Nom_Fichier)
        Assert.Equal(3, oLu.NbJourExport)
        oForm.Supprimer()
    End Sub

    <Fact>
    Public Sub Annuler_rend_la_configuration_recue()
        Dim l_xml As String = Xml(_Dossier, "export.csv", 3, 0)
        Dim oForm = Ouvrir(l_xml)
        Boite(oForm, "txt_Nom_Fichier").BoxText = "autre.csv"
        ' The name was edited before Cancel, yet the XML must equal the received one character for
        ' character, so the edit is dropped.
        Assert.Equal(DialogResult.Cancel, Cliquer(oForm, "Button2"))
        Assert.Equal(l_xml, oForm.Configuration)
        oForm.Supprimer()
    End Sub

End Class

' The plug-in's checks, on which OK and the write check rest.
Public Class PluginTests

    <Fact>
    Public Sub Controler_Repertoire_ecrit_dans_le_repertoire()
        Dim oPlugin As New claPlugin_Dranozo01
        Dim l_dossier As String = FormulaireTests.NouveauDossier()
        Assert.True(oPlugin.Controler_Repertoire(l_dossier))
        Assert.Equal("", oPlugin.Message)
        ' The probe file is deleted after writing, so the fresh folder is empty again.
        Assert.Empty(IO.Directory.GetFiles(l_dossier))
        ' Writing into a folder that does not exist throws, and the message quotes the path, which
        ' ends in absent.
        Assert.False(oPlugin.Controler_Repertoire(IO.Path.Combine(l_dossier, "absent")))
        Assert.Contains("absent", oPlugin.Message)
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure, so each row keeps the earlier fields
    ''' valid to reach the one it targets.
    ''' </summary>
    <Theory>
    <InlineData("", "export.csv", 1, "répertoire")>
    <InlineData("\\srv\partage", " ", 1, "nom du fichier n'est pas")>
    <InlineData("\\srv\partage", "a/b.csv", 1, "caractère interdit")>
    <InlineData("\\srv\partage", "export.csv", 0, "nombre de jours")>
    Public Sub Controler_Configuration_refuse_avec_la_raison(dossier As String, fichier As String, nbJours As Integer, raison As String)
        Dim oPlugin As New claPlugin_Dranozo01
        Dim oConfig As New claXMLConfigPlugin_Dranozo01 With {.Repertoire_Sortie = dossier, .Nom_Fichier = fichier, .NbJourExport = nbJours}
        Assert.False(oPlugin.Controler_Configuration(oConfig))
        Assert.Contains(raison, oPlugin.Message)
        ' The same object made valid again passes, which shows Message is reset to empty on
        ' success.
        oConfig.NbJourExport = 1 : oConfig.Repertoire_Sortie = "\\srv\partage" : oConfig.Nom_Fichier = "export.csv"
        Assert.True(oPlugin.Controler_Configuration(oConfig))
        Assert.Equal("", oPlugin.Message)
    End Sub

End Class
