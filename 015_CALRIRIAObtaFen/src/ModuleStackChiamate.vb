' One shared Hashtable and one Banco instance from the Stack namespace, both created on first use.
Imports CALRIRIA.ObtaFen.Stack

Module ModuleStackChiamate

    Public StackChiamateBanco As New Hashtable

    Public _cStack As New Banco

End Module
