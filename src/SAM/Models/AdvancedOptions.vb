' Names sixteen option keys with explicit values 0 through 15, so each key can also be stored or
' compared as an integer.
Namespace SAM.Models
Public Enum AdvancedOptions
    FixedMember = 0
    OwnerSquad = 1
    Leader = 2
    WillHitDate = 3
    HitProtectionActivated = 4
    RaidProtectionActivated = 5
    Longitude = 6
    Latitude = 7
    CenterX = 8
    CenterY = 9
    SquadIcon = 10
    BasePoints = 11
    BuildID = 12
    ThrallID = 13
    IsOnline = 14
    UsedObjects = 15
End Enum

End Namespace
