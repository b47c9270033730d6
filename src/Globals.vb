''' <summary>
''' Holds state shared across the application: the application and TFTP directory paths, the version
''' string, the wizard's current task, the update-check flag, and for graphics, network and sound
''' adapters a pair of data file names plus the one selected.
''' </summary>
Module Globals

    Public strAppdir As String
    Public strTFTPdir As String

    Public Const strVersion As String = "2.10"

    Public Enum WizardTask
        CREATE_NETWORK_DISTRIBUTION = 0
        CREATE_CD_DISTRIBUTION = 1
        DHCP_CONFIG = 2
    End Enum
    Public WizardMode As WizardTask

    Public bolCheckForUpdates As Boolean

    Public Const GraphicsAdaptersA = "Graphics20.ats"
    Public Const GraphicsAdaptersB = "Graphics10.ats"
    Public SelectedGraphicsAdaptersFile As String

    Public Const NicAdaptersA = "Nic20.ats"
    Public Const NicAdaptersB = "Nic10.ats"
    Public SelectedNicAdaptersFile As String

    Public Const SoundAdaptersA = "Sound20.ats"
    Public Const SoundAdaptersB = "Sound10.ats"
    Public SelectedSoundAdaptersFile As String

End Module
