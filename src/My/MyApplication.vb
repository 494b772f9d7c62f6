' Supplies DotNetZip from embedded resource bytes when the runtime cannot locate that assembly
' itself.
Namespace My

    Partial Friend Class MyApplication

        Private WithEvents Domaene As AppDomain = AppDomain.CurrentDomain

        Private Function Domaene_AssemblyResolve(sender As Object, args As ResolveEventArgs) As System.Reflection.Assembly Handles Domaene.AssemblyResolve
            ' Substring match on the full display name, so any version or culture of a name
            ' containing DotNetZip resolves here.
            If args.Name.Contains("DotNetZip") Then
                Return System.Reflection.Assembly.Load(My.Resources.Ionic_Zip)
            Else
                ' Other assemblies stay unresolved and fail to load as usual.
                Return Nothing
            End If
        End Function

    End Class
End Namespace
