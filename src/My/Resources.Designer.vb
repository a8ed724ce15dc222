Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("iTunes_Duplicates.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property itunesdr1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("itunesdr1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property songmetadata1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("songmetadata1"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
