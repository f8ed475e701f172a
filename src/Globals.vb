Imports System.Drawing.Drawing2D

''' <summary>
''' 全局变量：各窗体共用的设置和提醒状态。
''' </summary>
Public Module Globals
    '时段（小时，半点为 .5）
    Public 早上时间 As Double, 早上开始 As Double, 早上结束 As Double, 傍晚开始 As Double, 傍晚结束 As Double
    '整点、半点报时
    Public zhengdian As Boolean, bandian As Boolean, ZBrunning As Boolean, startZhengBan As Boolean
    ''' <summary>
    ''' This list holds one flag per half-hour slot, 0 to 47. The chime save handler assigns by
    ''' index, so the list needs 48 entries first.
    ''' </summary>
    Public timeList As New List(Of Boolean)
    '定时提醒
    Public SetTime As New List(Of String)
    ''' <summary>
    ''' This list is kept parallel to SetTime, so the entry at each index belongs to the alarm time
    ''' at the same index.
    ''' </summary>
    Public Choice As New List(Of Integer)
    Public DingS As Boolean, existUsable As Integer, countDS As Integer
    '间隔提醒
    Public JianGeTiXing As Boolean, JGXuanZhe As Integer, jgMsgtip As Boolean, ITT As Integer, theTime As Date
    Public isStop As Boolean
    '声音
    Public 报时人 As String = "Sounds\亲和温柔~艾夏", yuyinName As String = "时间到了.wav", yxName As String = "叮咚.wav"
    ''' <summary>
    ''' A yxNum of 1 to 10 is a repeat count, and 1000 means play until stopped by hand.
    ''' </summary>
    Public yxNum As Integer = 3, YuYin As Boolean, YinXiao As Boolean
    '弹窗
    Public XXBackClr As Color, XXFontClr As Color
    ''' <summary>
    ''' The value is in milliseconds, so 10000 is the "10秒" popup delay.
    ''' </summary>
    Public DelayTime As Integer = 10000
    Public ftsize As Single = 15
    Public ftstyle As New Font("微软雅黑", 15, FontStyle.Regular, GraphicsUnit.Point)
    Public FontS As Font
    Public JGWenzhi As Integer
    Public backpicture As Image, bpic As String = "", curImgDir As String = ""
    '今日信息窗口
    Public infoBackC As Color, infofontC As Color, infoFourLineC As Color
    '设置窗口
    Public UifontSize As Integer = 12, MsgTxtBVisible As Boolean, isMousePress As Boolean, allowed开机 As Boolean
    ''' <summary>
    ''' penM outlines the combo boxes in the settings panels, and brush fills the dot of a checked
    ''' radio button.
    ''' </summary>
    Public penM As New Pen(Color.FromArgb(0, 153, 255), 1)
    Public penC As New Pen(Color.FromArgb(160, 160, 160), 1)
    Public penA As New Pen(Color.FromArgb(196, 196, 196), 1)
    Public penG As New Pen(Color.FromArgb(87, 196, 249), 1)
    Public penfrmBorder As New Pen(Color.FromArgb(0, 153, 255), 1)
    Public brush As New SolidBrush(Color.FromArgb(0, 153, 255))
    Public mainpath As GraphicsPath
End Module
