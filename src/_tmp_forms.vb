' TEMPORARY placeholders so the build reaches layer 2; the forms work replaces and deletes this file.
Public Class SubmitPCError
    Inherits Form
End Class
Public Class Calibration
    Inherits Form
End Class
Public Class BANANNA
    Inherits Form
End Class
