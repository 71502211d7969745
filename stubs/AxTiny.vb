' Stand-in for the Tiny hardware licence key (the Tiny.ocx ActiveX, AxTINYLib.AxTiny) and its
' TINYMODULE error codes. No key can be had here: it always answers that no key is present.
Namespace Global.AxTINYLib

    Public Class AxTiny
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private errCode As Integer = FendeBex.TINYMODULE.NO_LOCK

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property AutoCheckingTiny As Boolean

        ''' <summary>Looks for the key; none is ever found.</summary>
        Public Sub FirstTinyHID(ByVal userKey As String)
            errCode = FendeBex.TINYMODULE.NO_LOCK
        End Sub

        Public ReadOnly Property TinyErrCode As Integer
            Get
                Return errCode
            End Get
        End Property

        Public ReadOnly Property GetSerialNumberHID As String
            Get
                Return ""
            End Get
        End Property

        Public Sub DisconnectFromTinyHID()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Global.FendeBex
    Public Enum TINYMODULE
        NO_ERROR = 0
        NO_LOCK
        MISSING_KEY_USER
        LOCK_CHANGE
        LOCK_WRITE_ERROR
        LOCK_NETWORK_INIT_ERROR
        LOCK_SENDRECIEVE_ERROR
        LOCK_PERMISSION
        ACTIVEX_LISTENING
        ISVALID_DATAPACKET
        ISVALID_LOCK
    End Enum
End Namespace
