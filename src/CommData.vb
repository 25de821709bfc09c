' Declares an empty class with no fields, properties or methods.
Option Strict Off
Option Explicit On
Public Class CommData


End Class
