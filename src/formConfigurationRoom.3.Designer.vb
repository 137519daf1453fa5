Partial Class formConfigurationRoom
    Inherits System.Windows.Forms.Form

End Class
