Partial Class frmAudioSettings
    Inherits System.Windows.Forms.Form

End Class
