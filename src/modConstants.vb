''' <summary>
''' Shared back colours; ColorBoxes in modMain paints input controls with NSBC.
''' </summary>
Module modConstants
    Public SBC As Color = Color.FromKnownColor(KnownColor.Info)
    Public NSBC As Color = Color.White
End Module
