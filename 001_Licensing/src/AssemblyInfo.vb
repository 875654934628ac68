' The tests reach the licence provider's key rules, which are Friend.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("RenvoTix.Tests")>
