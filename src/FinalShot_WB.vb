''' <summary>
''' Only names the skin's resources: FinalShot_WB.resx beside this file is embedded as
''' STUDENTMANAGEMENTSYSTEM.FinalShot_WB.resources, which the Skin* controls, BaseRender and
''' ResourcesClass read through New ResourceManager(GetType(FinalShot_WB)).
''' </summary>
Public Class FinalShot_WB
End Class
