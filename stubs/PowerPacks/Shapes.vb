' Stand-in for the Visual Basic Power Packs shapes (not to be had here): the declared types only,
' so that the report builder's field declarations compile. Nothing is drawn.
Namespace Microsoft.VisualBasic.PowerPacks

Public Class ShapeContainer
End Class

Public Class RectangleShape
End Class

End Namespace
