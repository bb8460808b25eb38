' Stand-in for the VB runtime's GetObject, which cannot attach to a running program here (there is
' no COM). Being in the global namespace, it is found before Microsoft.VisualBasic's. Asked for
' Bricscad's application class with the path left out, it hands back the running stand-in (see
' BricscadApp.vb); everything else goes on to the runtime's GetObject.
Public Module ComAttach

    Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
        If PathName Is Nothing AndAlso [Class] IsNot Nothing AndAlso _
           [Class].StartsWith("BricscadApp.AcadApplication", StringComparison.OrdinalIgnoreCase) AndAlso _
           Environment.GetEnvironmentVariable("BRICSCAD_DRAWING") IsNot Nothing Then
            Return BricscadApp.AcadApplication.Running
        End If
        Return Interaction.GetObject(PathName, [Class])
    End Function

End Module
