''' <summary>
''' Defines the application's shared colors as public module fields in three groups. The first group
''' holds base colors built from RGB values. The second group holds named aliases per area, with
''' names starting with cVRL, cBEN, cMED and cSYS plus cINFO, each with a plain, an "A" and a "B"
''' variant that copy base colors. The third group holds background colors for tables, text, labels
''' and commands. The alias fields are initialized after the base fields they copy and take their
''' values at that point, so later changing a base field does not change an alias. Any code in the
''' program can read or overwrite these fields directly.
''' </summary>
Module mMbnFarbe 'von mAA_GlobalVarMbn
    Public cGRAUH As System.Drawing.Color = System.Drawing.Color.FromArgb(240, 240, 240)
    Public cGRAU As System.Drawing.Color = System.Drawing.Color.FromArgb(224, 224, 224)
    Public cGRAUD As System.Drawing.Color = System.Drawing.Color.FromArgb(192, 192, 192)
    Public cGRBLAU As System.Drawing.Color = System.Drawing.Color.FromArgb(196, 196, 212)
    Public cROT As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 64, 64)
    Public cROSA As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 192, 192)
    Public cROSAH As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 208, 208)
    Public cGELB As System.Drawing.Color = System.Drawing.Color.FromArgb(244, 244, 144)
    Public cGELBH As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 255, 192)
    Public cGELBD As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 255, 0)
    Public cEIGELB As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 212, 0)
    Public cGRUEN As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 255, 0)
    Public cGRUENM As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 224, 208)
    Public cGRUENH As System.Drawing.Color = System.Drawing.Color.FromArgb(207, 255, 207)
    Public cGRGRN As System.Drawing.Color = System.Drawing.Color.FromArgb(192, 208, 180)
    Public cSWGRN As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 96, 0)
    Public cBLAU As System.Drawing.Color = System.Drawing.Color.FromArgb(168, 216, 255)
    Public cBLAUH As System.Drawing.Color = System.Drawing.Color.FromArgb(192, 232, 255)
    Public cBLAUD As System.Drawing.Color = System.Drawing.Color.FromArgb(176, 176, 255)
    Public cBLAUGR As System.Drawing.Color = System.Drawing.Color.FromArgb(232, 232, 244)

    Public cVRL As System.Drawing.Color = cGRGRN
    Public cVRLA As System.Drawing.Color = cGRUENH
    Public cVRLB As System.Drawing.Color = cGRUEN
    Public cBEN As System.Drawing.Color = cBLAU
    Public cBENA As System.Drawing.Color = cBLAUH
    Public cBENB As System.Drawing.Color = cBLAUD
    Public cMED As System.Drawing.Color = cGELB
    Public cMEDA As System.Drawing.Color = cGELBH
    Public cMEDB As System.Drawing.Color = cGELBD
    Public cSYS As System.Drawing.Color = cBLAUGR
    Public cSYSA As System.Drawing.Color = cBLAUGR
    Public cSYSB As System.Drawing.Color = cGRBLAU
    Public cINFO As System.Drawing.Color = cSWGRN

    Public cHGTAB As System.Drawing.Color = System.Drawing.Color.FromArgb(220, 220, 229)
    Public cHGTXT As System.Drawing.Color = System.Drawing.Color.FromArgb(248, 248, 248)
    Public cHGLBL As System.Drawing.Color = System.Drawing.Color.FromArgb(222, 222, 244)
    Public cHGCMD As System.Drawing.Color = System.Drawing.Color.FromArgb(192, 192, 192)

End Module
