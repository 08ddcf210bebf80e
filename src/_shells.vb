' Empty shells, filled by their issues.
Public Class Ata_hyo
    Inherits System.Windows.Forms.Form
End Class

Public Class kz_sok
    Inherits System.Windows.Forms.Form
End Class

Public Class kza_data
    Inherits System.Windows.Forms.Form
End Class

Public Class k_rnd1
    Inherits System.Windows.Forms.Form
End Class

Public Class kza_kan
    Inherits System.Windows.Forms.Form
End Class

Public Class kza_snd
    Inherits System.Windows.Forms.Form
End Class

Public Class kzd301_gam
    Inherits System.Windows.Forms.Form
End Class

Public Class kkk_gamset3
    Inherits System.Windows.Forms.Form
End Class

Public Class kze504_frs
    Inherits System.Windows.Forms.Form
    Friend WithEvents TR1 As New System.Windows.Forms.TrackBar
    Friend WithEvents TR2 As New System.Windows.Forms.TrackBar
    Friend WithEvents TR3 As New System.Windows.Forms.TrackBar
    Friend WithEvents TR10 As New System.Windows.Forms.TrackBar
    Friend WithEvents TR11 As New System.Windows.Forms.TrackBar
    Friend WithEvents TR12 As New System.Windows.Forms.TrackBar
    Friend WithEvents LBN1 As New System.Windows.Forms.Label
    Friend WithEvents LBN2 As New System.Windows.Forms.Label
    Friend WithEvents LBN3 As New System.Windows.Forms.Label
    Friend WithEvents LBN10 As New System.Windows.Forms.Label
    Friend WithEvents LBN11 As New System.Windows.Forms.Label
    Friend WithEvents LBN12 As New System.Windows.Forms.Label
End Class

Public Class k_tr1
    Inherits System.Windows.Forms.Form
End Class

Public Class k_tr2
    Inherits System.Windows.Forms.Form
End Class

Public Class k_tr3
    Inherits System.Windows.Forms.Form
End Class

Public Class kza_init
    Inherits System.Windows.Forms.Form
End Class
