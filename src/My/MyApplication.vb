' Loads dependent assemblies from embedded resources. When the current AppDomain cannot resolve an
' assembly, the handler matches the requested name and loads the matching resource bytes.
Imports System.Reflection
Namespace My
    Partial Friend Class MyApplication
        WithEvents Domaene As AppDomain = AppDomain.CurrentDomain
        Private Function Domaene_AssemblyResolve(ByVal sender As Object, ByVal args As System.ResolveEventArgs) As Assembly Handles Domaene.AssemblyResolve
            If args.Name.Contains("CoreAudioApi") Then
                Return Assembly.Load(My.Resources.CoreAudioApi)
            End If
            ' This test must come before the Interop.WMPLib test, because "Interop.WMPLib" is also
            ' contained in this name.
            If args.Name.Contains("AxInterop.WMPLib") Then
                Return Assembly.Load(My.Resources.AxInterop_WMPLib)
            End If
            If args.Name.Contains("Interop.WMPLib") Then
                Return Assembly.Load(My.Resources.Interop_WMPLib)
            End If
            If args.Name.Contains("ColorSlider") Then
                Return Assembly.Load(My.Resources.ColorSlider)
            End If
            ' For any other name, the load still fails.
            Return Nothing
        End Function
    End Class
End Namespace
