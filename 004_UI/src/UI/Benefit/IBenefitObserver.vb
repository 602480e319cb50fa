' Callback contract whose single method, Done, takes no arguments and returns nothing.
Namespace UI.Benefit
Public Interface IBenefitObserver

    Sub Done()

End Interface
End Namespace
