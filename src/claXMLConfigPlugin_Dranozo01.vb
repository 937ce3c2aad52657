''' <summary>
''' Configuration du plugin, stockée en XML par l'hôte. Un nouvel objet porte les valeurs
''' d'ouverture du formulaire quand le XML est vide ou illisible.
''' </summary>
Public Class claXMLConfigPlugin_Dranozo01

    Public Property Repertoire_Sortie As String = String.Empty
    Public Property Nom_Fichier As String = String.Empty
    Public Property NbJourExport As Integer
    Public Property NumJourDebut As Integer

End Class
