' Stand-in for one call of the Visual Basic runtime: GetObject(, "AutoCAD.Application") with the
' path left out, which always fails on this machine's runtime. For that ProgId it hands back the
' running CAD host stand-in (cad_host.running; with CAD_HOST_RUNNING=1 in the environment one is
' started when none runs). Every other use goes to the runtime's GetObject.
Module cad_getobject
    Friend Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        If PathName Is Nothing AndAlso String.Equals([Class], "AutoCAD.Application", StringComparison.OrdinalIgnoreCase) Then
            If cad_host.running Is Nothing AndAlso Environment.GetEnvironmentVariable("CAD_HOST_RUNNING") = "1" Then cad_host.running = New cad_host
            If cad_host.running Is Nothing Then Throw New Exception("Cannot create ActiveX component.")
            Return cad_host.running
        End If
        Return Interaction.GetObject(PathName, [Class])
    End Function
End Module
