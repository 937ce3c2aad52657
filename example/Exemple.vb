' Does the planning host's part, and no more: Exemple.exe [configuration.xml]
Imports Interfaces

Module Exemple

    <STAThread>
    Sub Main(args As String())
        ' With no argument the path is empty, so File.Exists is false and the form is configured
        ' from an empty string.
        Dim l_fichier As String = If(args.Length > 0, args(0), "")
        Dim l_xml As String = If(IO.File.Exists(l_fichier), IO.File.ReadAllText(l_fichier), "")

        Dim oForm As IDirectPlanningPluginForm = New Plugin_DP_Dranozo_01.frmConfigPlugin_Dranozo01
        oForm.Configurer(l_xml)
        Dim l_resultat As DialogResult = oForm.Afficher()
        ' The file is rewritten only on OK and only when a path was given, so Cancel leaves it as
        ' it was read.
        If l_resultat = DialogResult.OK AndAlso l_fichier <> "" Then IO.File.WriteAllText(l_fichier, oForm.Configuration)

        Console.WriteLine("Résultat : " & l_resultat.ToString)
        Console.WriteLine(oForm.Configuration)
        oForm.Supprimer()
    End Sub

End Module
