' Stand-in for the GallaTor UI core (not served by any registry here): the icon shown with a status text.
Namespace GallaTor.UI.Core
    Public Enum FormIcons
        Information
        Processing
    End Enum
End Namespace
