Namespace UI.Benefit
Partial Class BenefitInputControl
    Inherits System.Windows.Forms.Form

End Class
End Namespace
