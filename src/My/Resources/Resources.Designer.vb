Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Public Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  返回此类使用的缓存的 ResourceManager 实例。
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  使用此强类型资源类，为所有资源查找
        '  重写当前线程的 CurrentUICulture 属性。
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        '<summary>
        '  查找 System.String 类型的本地化字符串。
        '</summary>
        Public ReadOnly Property S1() As String
            Get
                Return ResourceManager.GetString("S1", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  查找 System.String 类型的本地化字符串。
        '</summary>
        Public ReadOnly Property S10() As String
            Get
                Return ResourceManager.GetString("S10", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  查找 System.String 类型的本地化字符串。
        '</summary>
        Public ReadOnly Property S2() As String
            Get
                Return ResourceManager.GetString("S2", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  查找 System.String 类型的本地化字符串。
        '</summary>
        Public ReadOnly Property S3() As String
            Get
                Return ResourceManager.GetString("S3", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  查找 System.String 类型的本地化字符串。
        '</summary>
        Public ReadOnly Property S4() As String
            Get
                Return ResourceManager.GetString("S4", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  查找 System.String 类型的本地化字符串。
        '</summary>
        Public ReadOnly Property S5() As String
            Get
                Return ResourceManager.GetString("S5", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  查找 System.String 类型的本地化字符串。
        '</summary>
        Public ReadOnly Property S6() As String
            Get
                Return ResourceManager.GetString("S6", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  查找 System.String 类型的本地化字符串。
        '</summary>
        Public ReadOnly Property S7() As String
            Get
                Return ResourceManager.GetString("S7", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  查找 System.String 类型的本地化字符串。
        '</summary>
        Public ReadOnly Property S9() As String
            Get
                Return ResourceManager.GetString("S9", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
