' Stand-in for the SolidWorks API enumerations of swconst: the members SWXHelper uses, with the documented values where the code relies on numbers.
Namespace SolidWorks.Interop.swconst
    Public Enum swBalloonFit_e
        swBF_Tight = 0
    End Enum

    Public Enum swBalloonStyle_e
        swBS_None = 0
    End Enum

    Public Enum swBodyType_e
        swAllBodies = -1
    End Enum

    Public Enum swComponentSuppressionState_e
        swComponentFullyResolved = 2
        swComponentLightweight = 1
        swComponentResolved = 3
        swComponentSuppressed = 0
        swComponentFullyLightweight = 4
        swComponentInternalIdMismatch = 5
    End Enum

    Public Enum swCustomInfoDeleteResult_e
        swCustomInfoDeleteResult_OK = 0
        swCustomInfoDeleteResult_NotPresent = 1
    End Enum

    Public Enum swCustomInfoType_e
        swCustomInfoText = 30
        swCustomInfoDate = 64
        swCustomInfoNumber = 3
        swCustomInfoYesOrNo = 11
    End Enum

    Public Enum swCustomPropertyAddOption_e
        swCustomPropertyDeleteAndAdd = 1
        swCustomPropertyReplaceValue = 2
    End Enum

    Public Enum swDeleteSelectionOptions_e
        swDelete_Children = 2
        swDelete_Absorbed = 1
    End Enum

    Public Enum swDocumentTypes_e
        swDocPART = 1
        swDocASSEMBLY = 2
        swDocDRAWING = 3
    End Enum

    Public Enum swExportDataFileType_e
        swExportPdfData = 1
    End Enum

    Public Enum swFeatureSuppressionAction_e
        swUnSuppressFeature = 1
    End Enum

    Public Enum swInConfigurationOpts_e
        swAllConfiguration = 2
    End Enum

    Public Enum swLengthUnit_e
        swMM = 0
        swCM = 1
        swMETER = 2
        swINCHES = 3
        swFEET = 4
        swFEETINCHES = 5
        swANGSTROM = 6
        swNANOMETER = 7
        swMICRON = 8
        swMIL = 9
        swUIN = 10
    End Enum

    Public Enum swOpenDocOptions_e
        swOpenDocOptions_Silent = 1
    End Enum

    Public Enum swPageSetupDrawingColor_e
        swPageSetup_AutomaticDrawingColor = 1
        swPageSetup_BlackAndWhite = 3
    End Enum

    Public Enum swRebuildOnActivation_e
        swRebuildActiveDoc = 2
    End Enum

    Public Enum swRebuildOptions_e
        swForceRebuildAll = 2
    End Enum

    Public Enum swRefGeom_e
        Front = 0
        Top = 1
        Right = 2
    End Enum

    Public Enum swSaveAsOptions_e
        swSaveAsOptions_Silent = 1
        swSaveAsOptions_Copy = 2
    End Enum

    Public Enum swSaveAsVersion_e
        swSaveAsCurrentVersion = 0
    End Enum

    Public Enum swSelectType_e
        swSelDIMENSIONS = 14
        swSelPLANES = 4
        swSelFACES = 2
        swSelDATUMPLANES = 4
    End Enum

    Public Enum swStepAP_e
        swStepAP203 = 203
        swStepAP214_CD = 214
    End Enum

    Public Enum swSurfaceFinishSymbolText_e
        swSFSymbolSamplingLength = 0
        swSFSymbolProductionMethod = 1
        swSFSymbolMinimumRoughness = 2
        swSFSymbolMaximumRoughness = 3
        swSFSymbolOtherRoughnessValue = 4
        swSFSymbolMaterialRemovalAllowance = 5
        swSFSymbolRoughnessSpacing = 6
    End Enum

    Public Enum swTableHeaderPosition_e
        swTableHeader_None = 0
        swTableHeader_Top = 1
        swTableHeader_Bottom = 2
    End Enum

    Public Enum swTableItemInsertPosition_e
        swTableItemInsertPosition_First = 1
        swTableItemInsertPosition_Last = 2
        swTableItemInsertPosition_Before = 3
        swTableItemInsertPosition_After = 4
    End Enum

    Public Enum swToolboxPartType_e
        swToolboxStandardPart = 1
        swNotAToolboxPart = 0
        swToolboxCopiedPart = 2
    End Enum

    Public Enum swUserPreferenceIntegerValue_e
        swUnitsLinear = 0
        swUnitSystem = 1
        swStepAP = 75
        swUnitsMassPropMass = 3
    End Enum

    Public Enum swUserPreferenceOption_e
        swDetailingNoOptionSpecified = 0
    End Enum

    Public Enum swUserPreferenceTextFormat_e
        swDetailingSurfaceFinishTextFormat = 0
    End Enum

    Public Enum swUserPreferenceToggle_e
        swDisplayFeatureDimensions = 0
        swDisplayAnnotations = 1
    End Enum
End Namespace
