' Names the four text encodings that code can choose between.
Namespace Calleza
Public Enum _Encoder
    ASCII
    UTF7
    UTF8
    UTF32
End Enum
End Namespace
