''' <summary>
''' Stores three on/off user settings in the per-user application registry key; each reads as False
''' until set, and each assignment writes straight to the registry, so values persist across runs
''' without a separate save step.
''' </summary>
Public Class Cfg

    Public Shared Property StartMaximized() As Boolean
        Get
            ' GetValue returns the False default when the value is missing, and CBool turns a
            ' stored "True" or "False" string back into a Boolean.
            Return CBool(System.Windows.Forms.Application.UserAppDataRegistry.GetValue("StartMaximized", False))

        End Get
        Set(value As Boolean)
            ' A Boolean is stored as its text form, which the getter's CBool reads back.
            System.Windows.Forms.Application.UserAppDataRegistry.SetValue("StartMaximized", value)

        End Set
    End Property

    Public Shared Property StartInDirectMode() As Boolean
        Get
            Return CBool(System.Windows.Forms.Application.UserAppDataRegistry.GetValue("StartInDirectMode", False))
        End Get
        Set(value As Boolean)
            System.Windows.Forms.Application.UserAppDataRegistry.SetValue("StartInDirectMode", value)
        End Set
    End Property

    Public Shared Property AllowXmlEditing() As Boolean
        Get
            Return CBool(System.Windows.Forms.Application.UserAppDataRegistry.GetValue("AllowXmlEditing", False))

        End Get
        Set(value As Boolean)
            System.Windows.Forms.Application.UserAppDataRegistry.SetValue("AllowXmlEditing", value)

        End Set
    End Property

End Class
