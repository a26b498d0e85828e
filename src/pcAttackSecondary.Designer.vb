Partial Class pcAttackSecondary
    Inherits _4eClassCreator.pcAttackPrimary

End Class
