''' <summary>
''' Startup shows the main form, binds LIST1 to its list, disables GBM controls and loads a
''' 16384-byte font.
''' </summary>
Public Class 起動Tests

    <Fact>
    Sub 起動するとメイン画面が開き接続前は操作できない()
        Dim F As Form1 = 起動()
        Assert.True(F.Visible)
        Assert.Same(F.ListView1, LIST1)
        Assert.False(F.GroupBox_GBM.Enabled)
        Assert.Equal(16384, GBM_CHR_BITMAP.Length)
    End Sub

End Class
