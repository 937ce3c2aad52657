''' <summary>
''' Plugin Dranozo01 : libellé, description, version, et contrôles de la saisie du formulaire de
''' configuration. Message donne la raison du dernier échec d'un contrôle.
''' </summary>
Public Class claPlugin_Dranozo01

    Public ReadOnly Property Libelle As String = "Dranozo01"
    Public ReadOnly Property Description As String = "Export du planning dans un fichier"
    Public ReadOnly Property Message As String

    Public ReadOnly Property Version As String
        Get
            Return GetType(claPlugin_Dranozo01).Assembly.GetName.Version.ToString
        End Get
    End Property

    ' Vrai quand un fichier peut être écrit (puis supprimé) dans le répertoire
    Public Function Controler_Repertoire(p_repertoire As String) As Boolean
        _Message = String.Empty
        Try
            Dim l_fichier As String = IO.Path.Combine(p_repertoire, IO.Path.GetRandomFileName)
            IO.File.WriteAllText(l_fichier, String.Empty)
            IO.File.Delete(l_fichier)
            Return True
        Catch ex As Exception
            _Message = "Impossible d'écrire dans le répertoire " & p_repertoire & " : " & ex.Message
            Return False
        End Try
    End Function

    Public Function Controler_Configuration(p_config As claXMLConfigPlugin_Dranozo01) As Boolean
        _Message = String.Empty
        If String.IsNullOrWhiteSpace(p_config.Repertoire_Sortie) Then
            _Message = "Le répertoire de sortie n'est pas renseigné."
        ElseIf String.IsNullOrWhiteSpace(p_config.Nom_Fichier) Then
            _Message = "Le nom du fichier n'est pas renseigné."
        ElseIf p_config.Nom_Fichier.IndexOfAny(IO.Path.GetInvalidFileNameChars) >= 0 Then
            _Message = "Le nom du fichier contient un caractère interdit."
        ElseIf p_config.NbJourExport < 1 Then
            _Message = "Le nombre de jours d'export doit être d'au moins 1."
        End If
        Return _Message = String.Empty
    End Function

End Class
