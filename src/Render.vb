' Gives tool strip menus a flat, light look. A color table supplies a gray selection highlight and
' a white icon margin, and a renderer built on that table draws its own border and separator lines
' with penA instead of the default ones.
Option Explicit On

''' <summary>
''' 修改了系统默认的配色。
''' </summary>
Public Class MyColorTable
    Inherits ProfessionalColorTable

    ''' <summary>
    '''     控件选中时的背景颜色
    ''' </summary>
    Public Overrides ReadOnly Property MenuItemSelected() As Color
        Get
            ' The selection background and border return the same gray, so the border blends into
            ' the highlight.
            Return Color.FromArgb(230, 230, 230)
        End Get
    End Property

    ''' <summary>
    '''     控件选中时的边框颜色
    ''' </summary>
    Public Overrides ReadOnly Property MenuItemBorder() As Color
        Get
            Return Color.FromArgb(230, 230, 230)
        End Get
    End Property

    ''' <summary>
    '''     菜单项左边的图标区域
    ''' </summary>
    Public Overrides ReadOnly Property ImageMarginGradientBegin() As Color
        Get
            ' Begin, middle and end all return white, so the icon margin gradient renders as one
            ' flat color.
            Return Color.FromArgb(255, 255, 255)
        End Get
    End Property

    ''' <summary>
    '''     菜单项左边的图标区域
    ''' </summary>
    Public Overrides ReadOnly Property ImageMarginGradientMiddle() As Color
        Get
            Return Color.FromArgb(255, 255, 255)
        End Get
    End Property

    ''' <summary>
    '''     菜单项左边的图标区域
    ''' </summary>
    Public Overrides ReadOnly Property ImageMarginGradientEnd() As Color
        Get
            Return Color.FromArgb(255, 255, 255)
        End Get
    End Property


End Class

''' <summary>
''' 使用自定义配色的菜单渲染器
''' </summary>
Public Class Render
    Inherits ToolStripProfessionalRenderer

    Public Sub New()
        ' The base renderer reads its colors from this table, so the overrides above take effect
        ' only through this call.
        MyBase.New(New MyColorTable)
    End Sub

    ''' <summary>
    '''     绘制边框
    ''' </summary>
    Protected Overrides Sub OnRenderToolStripBorder(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
        ' The base border drawing is not called, so only this rectangle appears. Subtracting 1
        ' keeps the right and bottom edges inside the area: a strip whose bounds end at 100 gets
        ' its edge at x=99.
        e.Graphics.DrawRectangle(penA, 0, 0, e.AffectedBounds.Right - 1, e.AffectedBounds.Bottom - 1)
    End Sub

    ''' <summary>
    '''     绘制不同菜单项之间的分割线
    ''' </summary>
    Protected Overrides Sub OnRenderSeparator(ByVal e As System.Windows.Forms.ToolStripSeparatorRenderEventArgs)
        ' Drawn on the separator's top row from x=3 to Right-6, so an item whose bounds end at 120
        ' gets a line from 3 to 114.
        e.Graphics.DrawLine(penA, 3, 0, e.Item.Bounds.Right - 6, 0)
    End Sub

End Class
