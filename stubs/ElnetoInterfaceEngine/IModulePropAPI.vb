' Stand-in for the host's interface: what an options page offers the host that shows it.

Public Interface IModulePropAPI

    ''' <summary>
    ''' The host object (OutlookApplication, SetHotHelp, OnStatusChange), called late bound.
    ''' </summary>
    Sub SetHost(ByRef theHost As Object)

    ''' <summary>
    ''' True while the page holds changes that Apply has not saved.
    ''' </summary>
    ReadOnly Property Dirty As Boolean

    WriteOnly Property Enabled As Boolean

    Sub Apply()

    Sub LoadValues()

End Interface
