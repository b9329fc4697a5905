' Stand-in for the ComponentOne chart control (C1.Win.C1Chart), a renderer: keeps what the code sets and draws each series as a line.
Namespace C1.Win.C1Chart
End Namespace
