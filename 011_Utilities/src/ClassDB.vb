Imports garraVan

''' <summary>
''' The database jobs of the tools window and of the after-midnight actions. Each returns True once
''' its statement has been sent.
''' </summary>
Public Class ClassDB

    Public Function OptimizeDB() As Boolean
        Dim mRow As New MysqlClass()
        mRow.SQLInsert("OPTIMIZE TABLE `category`, `events`, `genre`, `history`, `queuelist`, `songs`, `subcategory`")
        Return True
    End Function

    ''' <summary>
    ''' Empties the played-tracks history that the reports are built from.
    ''' </summary>
    Public Function ClearReports() As Boolean
        Return Utils.ResetHistory()
    End Function

    Public Function ResetPlayCount() As Boolean
        Return Tracks.ResetGlobalPlayCounts()
    End Function

    ''' <summary>
    ''' Sets every track's priority to Vars.DefaultTrackPriority.
    ''' </summary>
    Public Function ResetPriority() As Boolean
        Return Tracks.ResetGlobalPriorities()
    End Function

End Class
