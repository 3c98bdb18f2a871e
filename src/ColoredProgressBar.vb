''' <summary>
''' Wraps a standard ProgressBar that fills the whole control and passes Minimum, Maximum and Value
''' straight through to it, so the inner bar enforces the range rules. The control's BackColor and
''' ForeColor are sent to the bar as Win32 progress-bar color messages. This happens once in the
''' constructor and again each time either color changes, through the overridden change handlers.
''' Both color helpers convert a Color the same way before sending it to the bar's window handle.
''' </summary>
Public Class ColoredProgressBar
    Inherits System.Windows.Forms.Control

    Private m_Bar As New ProgressBar

#Region "  API  "
    Const PBM_SETBKCOLOR As Integer = &H2001
    Const PBM_SETBARCOLOR As Integer = &H409

    Private Declare Function SendMessage Lib "User32.Dll" Alias "SendMessage" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
#End Region

    Public Sub New()
        MyBase.New()
        Controls.Add(m_Bar)
        m_Bar.Dock = DockStyle.Fill
        MyBase.Size = New Size(100, 32)
        ' The colors are applied here because the change handlers only fire on later changes;
        ' reading m_Bar.Handle creates the bar's window if it does not exist yet.
        SetProgressBackColor(MyBase.BackColor)
        SetProgressForeColor(MyBase.ForeColor)
    End Sub

    Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
        MyBase.OnBackColorChanged(e)
        SetProgressBackColor(MyBase.BackColor)
    End Sub

    Protected Overrides Sub OnForeColorChanged(ByVal e As EventArgs)
        MyBase.OnForeColorChanged(e)
        SetProgressForeColor(MyBase.ForeColor)
    End Sub

    Public Property Maximum() As Integer
        Get
            Return m_Bar.Maximum
        End Get
        Set(ByVal Value As Integer)
            Try
                m_Bar.Maximum = Value
            Catch ex As Exception
                Throw ex
            End Try
        End Set
    End Property

    Public Property Minimum() As Integer
        Get
            Return m_Bar.Minimum
        End Get
        Set(ByVal Value As Integer)
            Try
                m_Bar.Minimum = Value
            Catch ex As Exception
                Throw ex
            End Try
        End Set
    End Property

    Public Property Value() As Integer
        Get
            Return m_Bar.Value
        End Get
        Set(ByVal Value As Integer)
            Try
                m_Bar.Value = Value
            Catch ex As Exception
                Throw ex
            End Try
        End Set
    End Property

    Private Sub SetProgressBackColor(ByVal c As Color)
        ' Rebuilding the color from R, G and B drops the alpha channel, so a semi-transparent
        ' color is sent as fully opaque; ToOle then packs it into the integer the message's lParam
        ' takes.
        Dim SysC As System.Drawing.Color = System.Drawing.Color.FromArgb(c.R, c.G, c.B)
        Dim OleColor As Integer = System.Drawing.ColorTranslator.ToOle(SysC)
        SendMessage(m_Bar.Handle, PBM_SETBKCOLOR, 0, OleColor)
    End Sub

    Private Sub SetProgressForeColor(ByVal c As Color)
        Dim SysC As System.Drawing.Color = System.Drawing.Color.FromArgb(c.R, c.G, c.B)
        Dim OleColor As Integer = System.Drawing.ColorTranslator.ToOle(SysC)
        SendMessage(m_Bar.Handle, PBM_SETBARCOLOR, 0, OleColor)
    End Sub
End Class
