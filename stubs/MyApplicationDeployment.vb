' Stand-in for the one Visual Basic runtime member that Mono lacks: ConsoleApplicationBase.Deployment.
' Mono throws MissingMethodException when a method reading My.Application.Deployment is compiled,
' so this member takes its place and fails the way the real one does for a program that is not
' network-deployed.
Namespace My
    Partial Friend Class MyApplication
        Public Shadows ReadOnly Property Deployment As Object
            Get
                Throw New InvalidOperationException("Le programme n'est pas déployé par le réseau.")
            End Get
        End Property
    End Class
End Namespace
