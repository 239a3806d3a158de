Option Strict On
Option Explicit On

Imports System

Namespace Global

'''<summary>
'''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module AppResources

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
    '''</summary>
    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                resourceMan = New Global.System.Resources.ResourceManager("RenveZa.AppResources", GetType(AppResources).Assembly)
            End If
            Return resourceMan
        End Get
    End Property

    Friend ReadOnly Property Ok_32x32() As System.Drawing.Bitmap
        Get
            Return CType(ResourceManager.GetObject("Ok_32x32", resourceCulture), System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property Cancel_32x32() As System.Drawing.Bitmap
        Get
            Return CType(ResourceManager.GetObject("Cancel_32x32", resourceCulture), System.Drawing.Bitmap)
        End Get
    End Property

End Module
End Namespace
