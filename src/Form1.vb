Imports System.IO

Public Class Form1
    Public roster As String() '参赛名单 '存储文本到数组
    Public rosterCount As Integer '名单数
    Public winnersText As String '中奖名单'存储文本到数组
    Public MyRnd As New Random()
    Dim n As Integer
    Private Sub rnd() '随机显示
        ' Next(0, rosterCount) gives 0 to rosterCount-1. roster must be loaded and non-empty before
        ' the timer runs.
        n = MyRnd.Next(0, rosterCount)
        Label1.Text = roster(n) '位数必选结束
        n = MyRnd.Next(0, rosterCount)
        Label2.Text = roster(n) '位数必选结束


        n = MyRnd.Next(0, rosterCount)
        Label3.Text = roster(n) '位数必选结束


        n = MyRnd.Next(0, rosterCount)
        Label4.Text = roster(n) '位数必选结束


        n = MyRnd.Next(0, rosterCount)
        Label5.Text = roster(n) '位数必选结束


        n = MyRnd.Next(0, rosterCount)
        Label6.Text = roster(n) '位数必选结束


        n = MyRnd.Next(0, rosterCount)
        Label7.Text = roster(n) '位数必选结束
        n = MyRnd.Next(0, rosterCount)
        Label8.Text = roster(n) '位数必选结束
        '-------------------------------------负能量
        Application.DoEvents()
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        Label8.Visible = True
        Application.DoEvents()
    End Sub
    Private Sub reload() '读取文件  改变位置
        If File.Exists(Application.StartupPath + "\抽奖名单.txt") Then
            roster = File.ReadAllLines(Application.StartupPath + "\抽奖名单.txt")
            rosterCount = roster.Length
        End If
        If File.Exists(Application.StartupPath + "\中奖名单.txt") Then
            winnersText = File.ReadAllText(Application.StartupPath + "\中奖名单.txt") '（中奖名单需要在同一个目录下）
        End If

        ' All slots use Label1.Width. For a width of 1920 and 298: (1920-298)/5 = 324.4, so Left =
        ' 174 here and 599 in the next slot.
        Label1.Left = (Me.Width - Label1.Width) / 5 * 1 - 150 'Label1.Width自动宽度订多少 刚好显示一个名一个名字
        Label2.Left = (Me.Width - Label1.Width) / 5 * 2 - 50 'Label1.Width自动宽度订多少 刚好显示一个名一个名字
        Label3.Left = (Me.Width - Label1.Width) / 5 * 3 + 50 'Label1.Width自动宽度订多少 刚好显示一个名一个名字
        Label4.Left = (Me.Width - Label1.Width) / 5 * 4 + 150 'Label1.Width自动宽度订多少 刚好显示一个名一个名字
        Label5.Left = (Me.Width - Label1.Width) / 5 * 1 - 150 'Label1.Width自动宽度订多少 刚好显示一个名一个名字
        Label6.Left = (Me.Width - Label1.Width) / 5 * 2 - 50 'Label1.Width自动宽度订多少 刚好显示一个名一个名字
        Label7.Left = (Me.Width - Label1.Width) / 5 * 3 + 50 'Label1.Width自动宽度订多少 刚好显示一个名一个名字
        Label8.Left = (Me.Width - Label1.Width) / 5 * 4 + 150 'Label1.Width自动宽度订多少 刚好显示一个名一个名字

        ' For a height of 1080 and 85: (1080-85)/4-100 gives 149 for the top row, and /3-30 gives
        ' 302 for the bottom row.
        Label1.Top = (Me.Height - Label1.Height) / 4 - 100 '提高4分之一
        Label2.Top = (Me.Height - Label1.Height) / 4 - 100 '提高4分之一
        Label3.Top = (Me.Height - Label1.Height) / 4 - 100 '提高4分之一
        Label4.Top = (Me.Height - Label1.Height) / 4 - 100 '提高4分之一
        Label5.Top = (Me.Height - Label1.Height) / 3 - 30 '提高4分之一
        Label6.Top = (Me.Height - Label1.Height) / 3 - 30 '提高4分之一
        Label7.Top = (Me.Height - Label1.Height) / 3 - 30 '提高4分之一
        Label8.Top = (Me.Height - Label1.Height) / 3 - 30 '提高4分之一

        Button1.Top = (Me.Height - Button1.Height) / 4 * 3 '在3/4高度

        Button1.Left = (Me.Width - Button1.Width) / 2  '中间位置
        Application.DoEvents()
    End Sub

    Private Sub cj() '抽奖
        Dim redraw As Boolean = True
        ' Stops the flashing first so the labels hold still while they are checked and saved.
        Timer1.Enabled = False
        ' Each pass rereads the winners file and redraws all eight slots on any hit, so the loop
        ' ends only after a full pass with no match, or at once, saving nothing, when fewer than
        ' eight roster names have not won.
        While redraw
            Dim pastWinners() As String = New String() {}
            If File.Exists(Application.StartupPath + "\中奖名单.txt") Then
                pastWinners = File.ReadAllLines(Application.StartupPath + "\中奖名单.txt") '读取历史中奖名单到pastWinners变量
            End If
            If roster.Except(pastWinners).Count() < 8 Then '未中奖的不足8人 再抽也不会结束
                MsgBox("未中奖的名单不足8人，无法抽奖")
                Exit Sub
            End If
            redraw = False
            For i As Integer = 0 To pastWinners.Length - 1  '根据中奖名单的长度循环
                ' Checks every slot against this past winner.
                If Label1.Text = pastWinners(i) Or Label2.Text = pastWinners(i) Or Label3.Text = pastWinners(i) Or Label4.Text = pastWinners(i) Or Label5.Text = pastWinners(i) Or Label6.Text = pastWinners(i) Or Label7.Text = pastWinners(i) Or Label8.Text = pastWinners(i) Then
                    redraw = True
                    rnd()
                End If
            Next
            ' Checks every pair of slots against each other, 28 pairs in all, also when there are no
            ' earlier winners.
            If Label1.Text = Label2.Text Or Label1.Text = Label3.Text Or Label1.Text = Label4.Text Or Label1.Text = Label5.Text Or Label1.Text = Label6.Text Or Label1.Text = Label7.Text Or Label1.Text = Label8.Text Or Label2.Text = Label3.Text Or Label2.Text = Label4.Text Or Label2.Text = Label5.Text Or Label2.Text = Label6.Text Or Label2.Text = Label7.Text Or Label2.Text = Label8.Text _
               Or Label3.Text = Label4.Text Or Label3.Text = Label5.Text Or Label3.Text = Label6.Text Or Label3.Text = Label7.Text Or Label3.Text = Label8.Text Or Label4.Text = Label5.Text Or Label4.Text = Label6.Text Or Label4.Text = Label7.Text Or Label4.Text = Label8.Text Or Label5.Text = Label6.Text Or Label5.Text = Label7.Text Or Label5.Text = Label8.Text Or Label6.Text = Label7.Text Or Label6.Text = Label8.Text Or Label7.Text = Label8.Text Then
                '如果重复 重抽
                redraw = True
                rnd()
            End If
        End While
        ' With earlier winners the file keeps its old text and gets eight new lines; otherwise it
        ' holds only the eight names.
        If winnersText IsNot Nothing AndAlso winnersText.Length > 0 Then
            File.WriteAllText(Application.StartupPath + "\中奖名单.txt", winnersText + vbNewLine + Label1.Text + vbNewLine + Label2.Text + vbNewLine + Label3.Text + vbNewLine + Label4.Text + vbNewLine + Label5.Text + vbNewLine + Label6.Text + vbNewLine + Label7.Text + vbNewLine + Label8.Text + vbNewLine) '保存中奖名单
        Else
            File.WriteAllText(Application.StartupPath + "\中奖名单.txt", Label1.Text + vbNewLine + Label2.Text + vbNewLine + Label3.Text + vbNewLine + Label4.Text + vbNewLine + Label5.Text + vbNewLine + Label6.Text + vbNewLine + Label7.Text + vbNewLine + Label8.Text + vbNewLine) '保存中奖名单

        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If File.Exists(Application.StartupPath + "\BK.jpg") Then
            Me.BackgroundImage = System.Drawing.Image.FromFile(Path.Combine(Application.StartupPath, "BK.jpg"))
        End If
        reload()


    End Sub

    ''' <summary>
    ''' Enter also toggles, since Button1 is the AcceptButton.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If Timer1.Enabled = False Then '停止状态下点击  则开始 
            If rosterCount = 0 Then '没有名单 无从抽起
                MsgBox("抽奖名单.txt 不存在或为空")
                Exit Sub
            End If
            Timer1.Enabled = True
            Button1.Text = "停 止"
        Else  '运行时状态点击  则停止
            ' reload must run before cj so winnersText holds the current winners file, which cj
            ' rewrites as the old text plus the eight new names.
            reload()
            cj()
            Button1.Text = "开 始"

        End If

    End Sub

    ''' <summary>
    ''' At an interval of 50 ms this redraws about 20 times a second.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick '定时器状态下  随机显示
        rnd()
    End Sub

    ''' <summary>
    ''' Esc triggers this, since Button2 is the CancelButton.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click '1×1 隐藏按钮 退出程序
        Timer1.Enabled = False
        Application.Exit()


    End Sub

    '窗口
    Private Sub Form1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Me.MouseDoubleClick

        If WindowState = FormWindowState.Maximized Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            WindowState = FormWindowState.Normal
        Else
            FormBorderStyle = Windows.Forms.FormBorderStyle.None
            WindowState = FormWindowState.Maximized
        End If
        ' Positions depend on the form size, so layout is redone after the window state changes.
        reload()

    End Sub

End Class
