Namespace Global.SlimEnums

    ''' <summary>
    ''' Channel indices: 1 to 4 are the corners of the outer slide, 6 to 9 those of the inner slide.
    ''' </summary>
    Public Enum Channel
        LEFT_REAR = 1
        RIGHT_REAR = 2
        LEFT_FRONT = 3
        RIGHT_FRONT = 4
        LEFT_REAR_2 = 6
        RIGHT_REAR_2 = 7
        LEFT_FRONT_2 = 8
        RIGHT_FRONT_2 = 9
    End Enum

    ''' <summary>
    ''' Indices of Job_Settings: (0) Lookup, (1) Save, (2) Login.
    ''' </summary>
    Public Enum Settings
        SAVE = 1
        LOGIN = 2
    End Enum

End Namespace
