''' <summary>
''' 保存生日到 config.ini 的 [Data] birthday，加密前为 "公历|姓名|yyyy/M/d" 或 "农历|姓名|农历年/月/日"。
''' </summary>
Public Class 生日计算
    ''' <summary>
    ''' 选的是公历出生日期；选农历时存它对应的农历年、月、日。
    ''' </summary>
    Private Sub SaveBtn_Click(sender As Object, e As EventArgs) Handles SaveBtn.Click
        Dim kind As String = "公历"
        Dim d As Date = BirthPicker.Value.Date
        If 农历Radio.Checked Then
            kind = "农历"
            d = GetConvertDate(False, d)
        End If
        WriteINI("Data", "birthday", EncryptDes(kind & "|" & NameBox.Text & "|" & d.Year & "/" & d.Month & "/" & d.Day, "KEY_HERE", "IV__HERE"), "config.ini")
        Close()
    End Sub
End Class
