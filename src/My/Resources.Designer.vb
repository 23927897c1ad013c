Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' 程序的图片资源（My\Resources.resx）。
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("快递出账易.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property TubeLogo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TubeLogo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _4如果() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_4如果"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property beijingtu() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("beijingtu"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jijian() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("jijian"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property leftpic2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("leftpic2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property yunfei1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("yunfei1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 乘客添加() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("乘客添加"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 变色框() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("变色框"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 启动数据库() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("启动数据库"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 地址库() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("地址库"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 复制面单二维码() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("复制面单二维码"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 客户信息() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("客户信息"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 导入() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("导入"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 导出() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("导出"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 帮助1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("帮助1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 归档() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("归档"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 快递临时单() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("快递临时单"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 数据库图标() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("数据库图标"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 查询() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("查询"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 状态栏_副本() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("状态栏_副本"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 程序现在备份() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("程序现在备份"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 计价() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("计价"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 计价表() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("计价表"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 访问官网() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("访问官网"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
