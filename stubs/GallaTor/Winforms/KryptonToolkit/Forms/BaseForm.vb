' Stand-in for the GallaTor form framework on Krypton (not served by any registry here): BaseForm, a WinForms
' Form with services, a top banner, a bottom status strip (text + progress bar) and dialog positioning.
Imports System.Globalization
Imports GallaTor.UI.Core
Imports GallaTor.Winforms.Core

Namespace GallaTor.Winforms.KryptonToolkit.Forms
    Public Class BaseForm
        Inherits Form

        Private ReadOnly _status As New StatusStrip With {.Dock = DockStyle.Bottom, .Visible = False}
        Private ReadOnly _statusLabel As New ToolStripStatusLabel With {.Spring = True, .TextAlign = ContentAlignment.MiddleLeft}
        Private ReadOnly _progress As New ToolStripProgressBar With {.Visible = False}
        Private ReadOnly _banniere As New Panel With {.Dock = DockStyle.Top, .Height = 80, .BackColor = Color.White, .Visible = False, .Padding = New Padding(20, 32, 0, 4)}
        Private ReadOnly _banniereTitre As New Label With {.Location = New Point(10, 8), .AutoSize = True}
        Private ReadOnly _banniereTexte As New Label With {.Dock = DockStyle.Fill}
        Private ReadOnly _banniereImage As New PictureBox With {.Dock = DockStyle.Right, .Width = 80, .SizeMode = PictureBoxSizeMode.Zoom}

        Public Sub New(services As IServiceProvider)
            Me.Services = services
            _status.Items.AddRange(New ToolStripItem() {_statusLabel, _progress})
            _banniereTitre.Font = New Font(_banniereTitre.Font, FontStyle.Bold)
            _banniere.Controls.AddRange(New Control() {_banniereTitre, _banniereTexte, _banniereImage})
            Controls.Add(_status)
            Controls.Add(_banniere)
        End Sub

        Public ReadOnly Property Services As IServiceProvider

#Region "Dialog"
        Public Overloads Function ShowDialog(position As InitialFormPosition) As DialogResult
            Return ShowDialog(position, Nothing)
        End Function

        Public Overloads Function ShowDialog(position As InitialFormPosition, owner As IWin32Window) As DialogResult
            Dim parent As Control = If(owner IsNot Nothing, Control.FromHandle(owner.Handle), Nothing)
            If position <> InitialFormPosition.Centre AndAlso parent Is Nothing Then parent = Form.ActiveForm
            If position = InitialFormPosition.Centre OrElse parent Is Nothing OrElse parent Is Me Then
                StartPosition = FormStartPosition.CenterScreen
            Else
                Dim r = parent.RectangleToScreen(parent.ClientRectangle)
                StartPosition = FormStartPosition.Manual
                Location = New Point(r.Left + (r.Width - Width) \ 2, r.Top + (r.Height - Height) \ 2)
            End If
            Return MyBase.ShowDialog(owner)
        End Function
#End Region

#Region "Banner"
        Public Property ShowBanniere As Boolean
            Get
                Return _banniere.Visible
            End Get
            Set(value As Boolean)
                _banniere.Visible = value
            End Set
        End Property

        Public Property BanniereTitre As String
            Get
                Return _banniereTitre.Text
            End Get
            Set(value As String)
                _banniereTitre.Text = value
            End Set
        End Property

        Public Property BanniereTexte As String
            Get
                Return _banniereTexte.Text
            End Get
            Set(value As String)
                _banniereTexte.Text = value
            End Set
        End Property

        Public Property BanniereImage As Image
            Get
                Return _banniereImage.Image
            End Get
            Set(value As Image)
                _banniereImage.Image = value
            End Set
        End Property
#End Region

#Region "Status strip"
        Public Property ShowStatusStrip As Boolean
            Get
                Return _status.Visible
            End Get
            Set(value As Boolean)
                _status.Visible = value
            End Set
        End Property

        Public Property ShowSizeGrip As Boolean
            Get
                Return _status.SizingGrip
            End Get
            Set(value As Boolean)
                _status.SizingGrip = value
            End Set
        End Property

        ''' <summary>The text shown in the status strip.</summary>
        Public ReadOnly Property StatusText As String
            Get
                Return _statusLabel.Text
            End Get
        End Property

        Public Sub StatusSetInfo(icon As FormIcons, format As String, ParamArray args As Object())
            _statusLabel.Image = If(icon = FormIcons.Information, SystemIcons.Information, SystemIcons.Application).ToBitmap()
            _statusLabel.Text = If(args Is Nothing OrElse args.Length = 0, format, String.Format(CultureInfo.CurrentCulture, format, args))
            _status.Refresh()
        End Sub

        Public Sub StatusClearInfo()
            _statusLabel.Image = Nothing
            _statusLabel.Text = String.Empty
        End Sub

        Public Sub ProgressBarInitialize(max As Integer)
            _progress.Maximum = Math.Max(max, 0)
            _progress.Value = 0
            _progress.Visible = True
            _status.Refresh()
        End Sub

        Public Sub ProgressBarSetValue(value As Integer)
            _progress.Value = Math.Max(_progress.Minimum, Math.Min(value, _progress.Maximum))
            _status.Refresh()
        End Sub

        Public Sub ProgressBarReset()
            _progress.Value = 0
            _progress.Visible = False
        End Sub

        Public Sub ResetAllStatusInfo()
            StatusClearInfo()
            ProgressBarReset()
        End Sub

        Public Sub CompteElements()
            OnCompteElements(EventArgs.Empty)
        End Sub

        ''' <summary>Derived forms show their counts here (StatusSetInfo).</summary>
        Protected Overridable Sub OnCompteElements(e As EventArgs)
        End Sub
#End Region

#Region "Events of documents and exports"
        Public Sub ConnectBaseFormEvents(source As IBaseFormEventsSource)
            AddHandler source.StatusInfo, AddressOf Source_StatusInfo
            AddHandler source.ProgressInitialize, AddressOf Source_ProgressInitialize
            AddHandler source.ProgressValue, AddressOf Source_ProgressValue
            AddHandler source.StatusReset, AddressOf Source_StatusReset
        End Sub

        Public Sub DisconnectBaseFormEvents(source As IBaseFormEventsSource)
            RemoveHandler source.StatusInfo, AddressOf Source_StatusInfo
            RemoveHandler source.ProgressInitialize, AddressOf Source_ProgressInitialize
            RemoveHandler source.ProgressValue, AddressOf Source_ProgressValue
            RemoveHandler source.StatusReset, AddressOf Source_StatusReset
        End Sub

        Private Sub Source_StatusInfo(sender As Object, e As StatusInfoEventArgs)
            StatusSetInfo(e.Icon, e.Text)
        End Sub

        Private Sub Source_ProgressInitialize(sender As Object, e As ProgressEventArgs)
            ProgressBarInitialize(e.Value)
        End Sub

        Private Sub Source_ProgressValue(sender As Object, e As ProgressEventArgs)
            ProgressBarSetValue(e.Value)
        End Sub

        Private Sub Source_StatusReset(sender As Object, e As EventArgs)
            ResetAllStatusInfo()
        End Sub
#End Region

#Region "Cursor and painting"
        Public Sub CursorSetHourglass()
            Cursor = Cursors.WaitCursor
        End Sub

        Public Sub CursorSetDefaut()
            Cursor = Cursors.Default
        End Sub

        Public ReadOnly Property PaintingSuspend As Boolean

        Public Sub SuspendRefresh()
            _PaintingSuspend = True
            SuspendLayout()
        End Sub

        Public Sub ResumeRefresh()
            _PaintingSuspend = False
            ResumeLayout(True)
            Refresh()
        End Sub
#End Region
    End Class
End Namespace
