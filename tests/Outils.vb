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

    ''' <summary>
    ''' Lance l'action ; chaque boîte de message ouverte pendant ce temps est fermée par un Timer.
    ''' Rend les titres des boîtes fermées.
    ''' </summary>
    Friend Function Messages(action As Action) As List(Of String)
        Dim titres As New List(Of String)
        Dim fermeture As New Timer With {.Interval = 100}
        AddHandler fermeture.Tick, Sub()
                                       For Each m In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                           titres.Add(m.Text) : m.Close()
                                       Next
                                   End Sub
        fermeture.Start()
        Try
            action()
        Finally
            fermeture.Dispose()
        End Try
        Return titres
    End Function

    ''' <summary>
    ''' Lance l'action dans un dossier de travail neuf, qui tient Aide.zip comme le dossier du programme.
    ''' </summary>
    Friend Sub DansDossierNeuf(action As Action(Of String))
        Dim courant = Directory.GetCurrentDirectory()
        Dim dossier = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dossier)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Aide.zip"), Path.Combine(dossier, "Aide.zip"))
        Try
            Directory.SetCurrentDirectory(dossier)
            action(dossier)
        Finally
            Directory.SetCurrentDirectory(courant)
            Directory.Delete(dossier, True)
        End Try
    End Sub

End Module
