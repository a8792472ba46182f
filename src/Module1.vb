''' <summary>
''' Values shared by Form1 and its dialogs.
''' </summary>
Module Module1

    Public TPMapping As String = ""
    Public MBD As String = ""
    Public TPLChoice As String = ""
    Public ProviderOverComment As String = ""

    ' Filled by Hinzufuegen when it only looks a channel up for the presort check.
    Public ProofKanal, ProofRename, ProofRadio, ProofFrequenz, ProofONID, ProofTSID, ProofSID, ProofEPG_ID, ProofProvider, ProofTransponderRohdaten As String

    Public Found As Boolean
    Public TPUpdateDebug As Boolean
    Public DVBS As Boolean
    Public DVBC As Boolean
    Public Combo3Reset As Boolean

    Public RadioCounter As Integer
    Public FTACounter As Integer
    Public CryptedCounter As Integer
    Public ZeilenCounter As Integer

    ' Form1_Load compares VersionsCheck as text with the server's version file.
    Public VersionsInfo As String = "0.7.0.1"
    Public VersionsCheck As String = "0.7.0.1"

    Public Hardcore As Boolean = False
    Public Commerce As Boolean = False

End Module
