Imports velvatix.Helper

''' <summary>
''' The status of a business object as its Info's Status byte gives it, numbered as
''' velvatix.Helper.InfoStatus: a Preparing object is not yet open for use (callers report it as
''' closed), a Suspended one is set aside.
''' </summary>
Public Enum BOStatus As Byte
    Active = InfoStatus.Active
    Preparing = InfoStatus.Close
    Suspended = InfoStatus.Suspend
End Enum

''' <summary>
''' The status of a user command (CMDInfo.Status): only an enabled command runs.
''' </summary>
Public Enum CMDInfoStatus As Byte
    Enable = InfoStatus.Active
    Closed = InfoStatus.Close
    Suspended = InfoStatus.Suspend
End Enum
