' Stand-in for the planning host's interface, through which the host calls a plug-in's
' configuration dialog. The host itself can't be had: the example in example/ plays its part.
Namespace Interfaces

    Public Interface IDirectPlanningPluginForm
        Property Configuration As String
        Sub Configurer(Config As String)
        Function Afficher() As DialogResult
        Sub Supprimer()
    End Interface

End Namespace
