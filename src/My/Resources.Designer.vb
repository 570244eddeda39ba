Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ArduinoSerialTester.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private ReadOnly Property Image(name As String) As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject(name, resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cancel16a() As System.Drawing.Bitmap
            Get
                Return Image("Cancel16a")
            End Get
        End Property

        Friend ReadOnly Property Tools() As System.Drawing.Bitmap
            Get
                Return Image("Tools")
            End Get
        End Property

        Friend ReadOnly Property _007() As System.Drawing.Bitmap
            Get
                Return Image("_007")
            End Get
        End Property

        Friend ReadOnly Property _005() As System.Drawing.Bitmap
            Get
                Return Image("_005")
            End Get
        End Property

        Friend ReadOnly Property _009() As System.Drawing.Bitmap
            Get
                Return Image("_009")
            End Get
        End Property
    End Module
End Namespace
