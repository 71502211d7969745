Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up the project's images.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("FendeBex.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function GetBitmap(ByVal name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property Aqua_Graphite() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Aqua_Graphite")
            End Get
        End Property

        Friend ReadOnly Property ext() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("ext")
            End Get
        End Property

        Friend ReadOnly Property line2() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("line2")
            End Get
        End Property

        Friend ReadOnly Property pan() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("pan")
            End Get
        End Property

        Friend ReadOnly Property point1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("point1")
            End Get
        End Property

        Friend ReadOnly Property pre() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("pre")
            End Get
        End Property

        Friend ReadOnly Property win() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("win")
            End Get
        End Property

        Friend ReadOnly Property zoom_in() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("zoom_in")
            End Get
        End Property

        Friend ReadOnly Property zoom_out() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("zoom_out")
            End Get
        End Property
    End Module
End Namespace
