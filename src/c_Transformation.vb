Namespace Calleza
''' <summary>
''' Keeps transformation matrices in the order they were added.
''' </summary>
Public Class c_Transformation
    'Collection of transformations

    Public Items As New List(Of c_SVG_Matrix)

End Class
End Namespace
