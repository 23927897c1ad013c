''' <summary>
''' A user control that shows a caption, a text line and a progress bar, with two modes chosen by
''' SetLeiXing. In mode 0, showing the control starts Timer1, which cycles the bar from 1 to 100 as
''' an animation. In other modes, the bar is a block bar driven by SetJinDu. SetLeiXing must be set
''' before the control is shown, because the VisibleChanged handler reads it. Setobject must be
''' called before GengXinWeiZhi can centre the control.
''' </summary>
Public Class MyProgress
    Private nameGE As String = "提示:"
    Private neirongGE As String
    Private leixingGE As Long
    ''' <summary>
    ''' This object is late-bound, and only its Width and Height are read.
    ''' </summary>
    Private rongqi
    ''' <summary>
    ''' This flag is set once the bar's range has been applied during the current showing, so
    ''' repeated SetJinDu calls keep the first range.
    ''' </summary>
    Private CHzidongdian As Boolean
    Public Overridable Property SetName() As String
        Get
            SetName = nameGE
        End Get
        Set(ByVal value As String)
            nameGE = value
            Label1.Text = nameGE

        End Set
    End Property
    Public Overridable Property SetNeiRong() As String
        Get
            SetNeiRong = neirongGE
        End Get
        Set(ByVal value As String)
            neirongGE = value
            Label2.Text = neirongGE
        End Set
    End Property
    Public Overridable Property SetLeiXing() As Long
        Get
            SetLeiXing = leixingGE
        End Get
        Set(ByVal value As Long)
            leixingGE = value
            ' Any value other than 1 restores the default caption, replacing text set through
            ' SetName.
            If leixingGE = 1 Then
                Me.Timer1.Enabled = False
            Else
                Label1.Text = "提示:"

            End If
        End Set
    End Property

    Public Sub Setobject(ByVal rongqi)
        Me.rongqi = rongqi
    End Sub
    Public Sub SetJinDu(ByVal dqjindu As Long, ByVal zongjindu As Long)
        ' Calls out of range are ignored, for example SetJinDu(0, 10) or SetJinDu(11, 10).
        If (dqjindu > 0 And dqjindu <= zongjindu) Then
            If CHzidongdian = False Then
                ProgressBar1.Maximum = zongjindu
                ProgressBar1.Minimum = 1
                CHzidongdian = True
            End If
            Try
                ProgressBar1.Value = dqjindu
            Catch ex As Exception
                ' If Maximum is 10 from an earlier call, SetJinDu(15, 20) is rejected; this
                ' applies the range 1 to 20 but leaves Value as it was until the next call.
                Try
                    ProgressBar1.Style = ProgressBarStyle.Blocks
                    ProgressBar1.Maximum = zongjindu
                    ProgressBar1.Minimum = 1
                    CHzidongdian = True
                Catch ex2 As Exception
                End Try
            End Try

        End If

    End Sub

    Private Sub MyProgress_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            ' Mode 0 restarts the animation at 1 and shows the stored text again.
            If SetLeiXing = 0 Then
                ProgressBar1.Style = ProgressBarStyle.Marquee
                ProgressBar1.Maximum = 100
                ProgressBar1.Minimum = 1
                ProgressBar1.Value = 1
                Timer1.Enabled = True
                Label1.Text = "提示:"
                Label2.Text = neirongGE
            Else
                Timer1.Enabled = False
                ProgressBar1.Style = ProgressBarStyle.Blocks
            End If
        Else
            If SetLeiXing = 0 Then
                Timer1.Enabled = False
            Else
                ' Clearing the flag makes the next SetJinDu apply its range again.
                CHzidongdian = False
            End If

        End If

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ProgressBar1.Value = 100 Then
            ProgressBar1.Value = 1
        Else
            ProgressBar1.Value = ProgressBar1.Value + 1
        End If
    End Sub

    Public Sub GengXinWeiZhi()
        Try
            ' The width difference is divided to give a Double, which is rounded to even, so 801
            ' minus 200 gives 300.5 and then Left = 300.
            Me.Left = (rongqi.Width - Me.Width) / 2
            Me.Top = (rongqi.Height - Me.Height) / 2
        Catch ex As Exception
        End Try

    End Sub


End Class
