' Declares an attribute, usable on classes and assemblies, carrying one string field.
Imports PodToPC
Namespace Global.RustemSoft.Skater
<AttributeUsage(AttributeTargets.Class Or AttributeTargets.Assembly)>
Public Class Skater_NET_Obfuscator
    Inherits Attribute
    Public ExcludedWords As String
End Class
End Namespace
