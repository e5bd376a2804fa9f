' Stand-in for the SolidWorks API type IWizardHoleFeatureData2: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Interface IWizardHoleFeatureData2
        Function AccessSelections(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
        Function Standard2() As Object
        Function FastenerType2() As Object
        Function FastenerSize() As Object
        Function ChangeStandard(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing) As Object
        Function ReleaseSelectionAccess() As Object
    End Interface
End Namespace
