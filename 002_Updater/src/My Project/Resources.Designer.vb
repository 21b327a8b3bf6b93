Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' Zugriff auf die Ressourcen des Updaters
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Updater.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' Hintergrundbild des Updaters
        ''' </summary>
        Friend ReadOnly Property test() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("test"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
