''' <summary>
''' No access modifier, so this class is Friend, visible only within this assembly.
''' </summary>
Class Form1

End Class
