Namespace Organizer
' Bare declarations of the classes that are not written yet (see DESIGN.md); each area deletes
' its entries when it writes the real class.
End Namespace
