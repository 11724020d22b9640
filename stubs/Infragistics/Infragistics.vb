' Stand-in for the Infragistics WinForms controls (not to be had here): the root namespace.
Namespace Infragistics
End Namespace
