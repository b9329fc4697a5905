' Stand-in for the ComponentOne grid control (C1.Win.C1FlexGrid), which is not to be had: only the members that the project's files call.
Namespace C1.Win.C1FlexGrid
End Namespace
