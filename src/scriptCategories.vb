' Lists the script kinds a user can pick; None means no choice.
Imports System.ServiceModel

Public Enum scriptCategories
    None
    ActionScript
    EventScript
    ManualScript
End Enum
