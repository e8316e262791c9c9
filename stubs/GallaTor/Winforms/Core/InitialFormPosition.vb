' Stand-in for the GallaTor form framework (not served by any registry here): where a dialog opens.
Namespace GallaTor.Winforms.Core
    Public Enum InitialFormPosition
        CenterParent
        CenterParentOwner
        Centre
    End Enum
End Namespace
