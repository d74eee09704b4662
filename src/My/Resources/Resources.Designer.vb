Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private _resMgr As Global.System.Resources.ResourceManager

        Private _resCulture As Global.System.Globalization.CultureInfo

        '<summary>
        '  Возвращает кэшированный экземпляр ResourceManager, использованный этим классом.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resMgr, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DeviceApplication1.Resources", GetType(Resources).Assembly)
                    _resMgr = temp
                End If
                Return _resMgr
            End Get
        End Property

        '<summary>
        '  Перезаписывает свойство CurrentUICulture текущего потока для всех
        '  обращений к ресурсу с помощью этого класса ресурса строго типизированного.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                _resCulture = value
            End Set
        End Property
    End Module
End Namespace
