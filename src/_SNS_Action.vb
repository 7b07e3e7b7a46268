' Defines four response levels, implicitly numbered 0 to 3 in declaration order.
Namespace Calleza

    Public Enum _SNS_Action
        Ignore
        Warning
        Stop_CNC
        Stop_All
    End Enum

End Namespace
