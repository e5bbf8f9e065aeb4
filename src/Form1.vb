' Declares an empty public class, with Option Strict forbidding implicit narrowing conversions and
' late binding, and Option Explicit requiring every variable to be declared.
Option Strict On
Option Explicit On
Public Class Form1

End Class
