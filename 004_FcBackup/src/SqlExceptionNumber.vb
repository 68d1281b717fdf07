''' <summary>
''' Names SQL Server error numbers, as in SqlException.Number, for restore-related failures.
''' </summary>
Friend Enum SqlExceptionNumber As Integer
    DatabaseIsRestored = 3153
    AlterDatabaseIsNotPermittedWhileRestoring = 5052
    PreviousRestoreInterrupted = 4319
    CannotExpandFile = 5149
    RestoreTerminatedAbnormally = 3013
End Enum
