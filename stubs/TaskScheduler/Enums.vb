' Stand-in for the Windows Task Scheduler managed wrapper (its TaskService needs Windows): the enums
' that the scheduler names.
Namespace Microsoft.Win32.TaskScheduler

''' <summary>
''' Holds three creation flags only; the library's enum also has others, such as Disable.
''' </summary>
Public Enum TaskCreation
    Create = 2
    Update = 4
    CreateOrUpdate = 6
End Enum

Public Enum TaskLogonType
    None = 0
    Password = 1
    S4U = 2
    InteractiveToken = 3
    Group = 4
    ServiceAccount = 5
    InteractiveTokenOrPassword = 6
End Enum

Public Enum TaskRunLevel
    LUA = 0
    Highest = 1
End Enum

Public Enum TaskState
    Unknown = 0
    Disabled = 1
    Queued = 2
    Ready = 3
    Running = 4
End Enum

<Flags>
Public Enum DaysOfTheWeek As Short
    Sunday = 1
    Monday = 2
    Tuesday = 4
    Wednesday = 8
    Thursday = 16
    Friday = 32
    Saturday = 64
    AllDays = 127
End Enum

<Flags>
Public Enum WhichWeek As Short
    FirstWeek = 1
    SecondWeek = 2
    ThirdWeek = 4
    FourthWeek = 8
    LastWeek = 16
    AllWeeks = 31
End Enum

<Flags>
Public Enum MonthsOfTheYear As Short
    January = 1
    February = 2
    March = 4
    April = 8
    May = 16
    June = 32
    July = 64
    August = 128
    September = 256
    October = 512
    November = 1024
    December = 2048
    AllMonths = 4095
End Enum

End Namespace
