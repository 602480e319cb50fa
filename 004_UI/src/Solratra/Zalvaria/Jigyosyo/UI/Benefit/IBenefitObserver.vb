' Defines a one-method callback contract whose Done takes no arguments and returns nothing.
Namespace Solratra.Zalvaria.Jigyosyo.UI.Benefit

    Public Interface IBenefitObserver

        Sub Done()

    End Interface

End Namespace
