Partial Class FrmNaviSetting
    Inherits LibControl.CsForm

End Class
