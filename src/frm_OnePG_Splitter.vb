''' <summary>
''' Declares the frm_OnePG_Splitter class, which adds no members of its own here.
''' </summary>
Public Class frm_OnePG_Splitter

End Class
