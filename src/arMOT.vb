' The firmware image built into the program, one MOT line an item. The maker's firmware is not in
' these sources, so it is empty and the image comes from the MOT file saved in the settings.
Module MotData
    Public arMOT() As String = {}
End Module
