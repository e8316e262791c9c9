' Edits one AlerteBovinPresente through the dBindMajAlerte binding source, and shows the Bovin
' only in the title. Setting Alerte binds the record and, through WithEvents, subscribes to its
' DataStateChanged event. MajAffiche therefore reruns on load and on each state change, enabling
' Valider and Annuler only while the current alert is dirty. Fermer, Valider and Annuler all skip
' saving or reloading an alert in the VirtualDeleted state.
Imports GallaTor.Extensions
Imports GallaTor.Objets
Imports GallaTor.Objets.Core
Imports GallaTor.UI
Imports GallaTor.UI.Core
Imports GallaTor.Winforms.KryptonToolkit.Forms
Imports Lordaren.Elevage.Objets.ManifElevage

Public NotInheritable Class MajAlerte
	Inherits BaseForm

	Private WithEvents _Alerte As AlerteBovinPresente

	''' <summary>
	''' Initialise une nouvelle instance de la classe <see cref="MajAlerte" />.
	''' </summary>
	''' <param name="services">Le fournisseur de services.</param>
	Public Sub New(ByVal services As IServiceProvider)
		MyBase.New(services)
		InitializeComponent()
	End Sub


	Public Property Alerte As AlerteBovinPresente
		Get
			Return _Alerte
		End Get
		Set(value As AlerteBovinPresente)
			_Alerte = value
			' The binding source's Current becomes this alert, and every handler below reads
			' Current instead of _Alerte.
			dBindMajAlerte.DataSource = _Alerte
		End Set
	End Property

	Private _Bovin As BovinPresente
	Public Property Bovin As BovinPresente
		Get
			Return _Bovin
		End Get
		Set(value As BovinPresente)
			' Nothing is refreshed here, so the title shows Bovin only after the next MajAffiche;
			' set it before the form loads.
			_Bovin = value
		End Set
	End Property

#Region " M�thodes priv�es "

	Private Sub For_Load(sender As Object, e As EventArgs) Handles Me.Load
		MajAffiche()
	End Sub

	Private Sub MajAffiche()

		' ResetBindings(False) re-reads the bound alert's values without a schema change, so the
		' controls match it before its state is checked.
		dBindMajAlerte.ResetBindings(False)

		Dim curAlr = DirectCast(dBindMajAlerte.Current, AlerteBovinPresente)
		If (curAlr Is Nothing) Then
			lblIdAlerte.Text = "ID : N/A"
			btnAnnuler.Enabled = False
			btnValider.Enabled = False

			txtDtLevee.Visible = False
			txtUserLevee.Visible = False
		Else
			lblIdAlerte.Text = "ID : {0}".ToFormatInvariant(curAlr.IdAlerte)
			btnAnnuler.Enabled = curAlr.IsDirty
			btnValider.Enabled = curAlr.IsDirty

			txtDtLevee.Visible = curAlr.EstLevee
			txtUserLevee.Visible = curAlr.EstLevee
		End If

		' For example, a bovin with a number and NomBovin "X" gives "<formatted id> - X", while an
		' empty name gives the formatted id alone.
		lblTitre.Text = If(_Bovin Is Nothing OrElse _Bovin.NumeroBovin Is Nothing, "Bovin : N/A",
				If(String.IsNullOrEmpty(_Bovin.NomBovin), _Bovin.NumeroBovin.IdentifiantBovinFormatted, "{0} - {1}".ToFormatInvariant(_Bovin.NumeroBovin.IdentifiantBovinFormatted, _Bovin.NomBovin)))
		txtCommentaire.Focus()

	End Sub

	Private Sub Btn_Fermer_Click(sender As Object, e As EventArgs) Handles Btn_Fermer.Click
		Dim curAlr = TryCast(dBindMajAlerte.Current, AlerteBovinPresente)

		If curAlr IsNot Nothing AndAlso curAlr.IsDirty AndAlso curAlr.DataState <> DataState.VirtualDeleted Then
			If UserMessage.MessageQuestion(MessageQuestionType.YesNo, "Les donn�es ont �t� modifi�es !", "Les donn�es de cette alerte ont �t� modifi�es." + Environment.NewLine + "Voulez-vous enregistrer ces modifications ?") = UserMessageResponse.Yes Then
				' Valider closes only when the save succeeds, so a failed save leaves the form
				' open with the changes still pending.
				btnValider_Click(Me, EventArgs.Empty)
			Else
				btnAnnuler_Click(Me, EventArgs.Empty)
			End If
		Else
			Close()
		End If
	End Sub

	Private Sub btnValider_Click(sender As Object, e As EventArgs) Handles btnValider.Click
		Dim curAlr = TryCast(dBindMajAlerte.Current, AlerteBovinPresente)

		If curAlr Is Nothing OrElse curAlr.DataState = DataState.VirtualDeleted OrElse curAlr.SaveToDatabase() Then
			Close()
		End If
	End Sub

	Private Sub btnAnnuler_Click(sender As Object, e As EventArgs) Handles btnAnnuler.Click
		Dim curAlr = TryCast(dBindMajAlerte.Current, AlerteBovinPresente)

		If curAlr IsNot Nothing AndAlso curAlr.DataState <> DataState.VirtualDeleted Then
			' Reload discards the edits before closing, so the alert passed in through Alerte is
			' not left dirty.
			curAlr.Reload()
			dBindMajAlerte.ResetBindings(False)
		End If
		Close()
	End Sub

	Private Sub Txt_Enter(sender As Object, e As EventArgs) Handles txtCommentaire.Enter
		Dim txtValue = TryCast(sender, GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox)
		If txtValue IsNot Nothing Then
			txtValue.SelectAll()
		End If
	End Sub

	Private Sub Txt_TextChanged(sender As Object, e As EventArgs) Handles txtCommentaire.TextChanged
		Dim txtValue = TryCast(sender, GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox)
		' Once the text reaches MaxLength while the box has focus, a TAB keystroke moves focus to
		' the next control.
		If txtValue IsNot Nothing AndAlso txtValue.Text.Length >= txtValue.MaxLength And txtValue.Focused Then
			System.Windows.Forms.SendKeys.Send("{TAB}")
		End If
	End Sub

	Private Sub _Alerte_DataStateChanged(sender As Object, e As DataStateChangedEventArgs) Handles _Alerte.DataStateChanged
		MajAffiche()
	End Sub

#End Region

End Class
