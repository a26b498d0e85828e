Partial Class pcAttackTertiary
    Inherits _4eClassCreator.pcAttackPrimary

End Class
