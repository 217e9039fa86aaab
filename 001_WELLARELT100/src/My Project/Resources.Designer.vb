Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("地デジチューナー_WELLAREL_T100_制御ソフト.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property off_00() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("off_00"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
