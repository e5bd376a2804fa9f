' Stand-in for the SolidWorks API enumerations of swcommands: the members SWXHelper uses, with the documented values where the code relies on numbers.
Namespace SolidWorks.Interop.swcommands

End Namespace
