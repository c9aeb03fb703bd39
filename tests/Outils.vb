Imports System.Reflection

''' <summary>
''' Appelle les gestionnaires privés des formulaires comme le fait un clic de l'utilisateur.
''' </summary>
Friend Module Outils

    Friend Sub Appel(objet As Object, methode As String, ParamArray args() As Object)
        Dim m = objet.GetType().GetMethod(methode, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Try
            m.Invoke(objet, If(args.Length = 0, {objet, EventArgs.Empty}, args))
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

End Module
