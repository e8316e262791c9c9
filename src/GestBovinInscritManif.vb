' Designer-generated partial of the GestBovinInscritManif form, declaring its component container
' and two fields that every part of the partial class shares.
Imports Lordaren.Elevage.Objets.ManifElevage

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class GestBovinInscritManif
	Inherits GallaTor.Winforms.KryptonToolkit.Forms.BaseForm

	'Requise par le Concepteur Windows Form
	Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' Not assigned here, so it is Nothing until other code sets it.
  ''' </summary>
  Private _ColBovin As BovinPresenteCollection
  ''' <summary>
  ''' Not assigned here, so it holds its type's default value until set.
  ''' </summary>
  Private _Mode As GallaTor.Objets.Core.ModeMajObjet

End Class
