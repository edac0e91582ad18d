Namespace LorroTix
    ''' <summary>Values shared by the MISI update steps.</summary>
    Friend Class MisiFuncoes
        ''' <summary>The level passed to CriaUFCD; the value is the level number.</summary>
        Public Enum eNivelUFCD
            Profissional_2 = 2
        End Enum
    End Class
End Namespace
