Namespace My.Resources

    'A strongly-typed resource module, for looking up the sounds in Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        'Returns the cached ResourceManager instance used by this module.
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property alarm_clock__short_() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("alarm_clock__short_")
            End Get
        End Property

        Friend ReadOnly Property clock4_fadeout_() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("clock4_fadeout_")
            End Get
        End Property

        Friend ReadOnly Property clock4_one_beat_only_for_repeating_() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("clock4_one_beat_only_for_repeating_")
            End Get
        End Property

        Friend ReadOnly Property Windows_User_Account_Control() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Windows_User_Account_Control")
            End Get
        End Property
    End Module
End Namespace
