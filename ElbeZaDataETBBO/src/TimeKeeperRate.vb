''' <summary>
''' Rate levels of a timekeeper (TimeKeeperRate.RateLevelID), one member per seeded RateLevel row.
''' </summary>
Public Class TimeKeeperRate

    Public Enum RateLevel
        Level1 = 1
        Level2 = 2
        Level3 = 3
    End Enum

End Class
