' Globals of mdlCommon that the course-plan screen and its periods dialog read.
Partial Module mdlCommon
    ''' <summary>The two colours of the screens' gradient background (top, bottom).</summary>
    Public gBgColor1 As Color = Color.FromArgb(235, 242, 250)
    Public gBgColor2 As Color = Color.FromArgb(200, 218, 240)
End Module
