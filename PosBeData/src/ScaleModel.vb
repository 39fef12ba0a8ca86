''' <summary>
''' Scale models that ScaleObject recognises from its scale code; any other code is Unknown.
''' </summary>
Public Enum ScaleModel
    Unknown
    FreshBase_MettlerToledo
    HTSeries_Hobart
    ImpactM_MettlerToledo
    ImpactS_MettlerToledo
    UCCW_MettlerToledo
    Quantum_Hobart
End Enum
