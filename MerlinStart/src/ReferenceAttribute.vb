Option Explicit On 
Option Strict On

''' <summary>
''' Attribute type with no members, which cannot be inherited.
''' </summary>
Friend NotInheritable Class ReferenceAttribute
    Inherits Attribute
End Class
