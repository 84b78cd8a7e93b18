Namespace My.Resources

End Namespace
