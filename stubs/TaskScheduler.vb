' Stand-in for the Windows Task Scheduler's type library (namespace TaskScheduler), which needs COM
' and a Windows Task Scheduler service; neither is on this machine. It keeps only the members that
' frmMain calls. Nothing is scheduled: RegisterTaskDefinition writes what was registered to a text
' file named after the task in the temp folder, so the registration can be read back.
Namespace TaskScheduler

    Public Enum _TASK_TRIGGER_TYPE2
        TASK_TRIGGER_LOGON = 9
    End Enum

    Public Enum _TASK_RUNLEVEL
        TASK_RUNLEVEL_HIGHEST = 1
    End Enum

    Public Enum _TASK_ACTION_TYPE
        TASK_ACTION_EXEC = 0
    End Enum

    Public Enum _TASK_LOGON_TYPE
        TASK_LOGON_INTERACTIVE_TOKEN = 3
    End Enum

    Public Interface IExecAction
        Property Id As String
        Property Path As String
        Property WorkingDirectory As String
    End Interface

    Public Interface ITaskDefinition
        ReadOnly Property Triggers As TriggerCollection
        ReadOnly Property RegistrationInfo As RegistrationInfo
        ReadOnly Property Settings As TaskSettings
        ReadOnly Property Principal As Principal
        ReadOnly Property Actions As ActionCollection
    End Interface

    Public Interface ITaskFolder
        Sub RegisterTaskDefinition(ByVal Path As String, ByVal Definition As ITaskDefinition, ByVal Flags As Integer, ByVal UserId As String, ByVal Password As String, ByVal LogonType As _TASK_LOGON_TYPE, ByVal Sddl As String)
    End Interface

    Public Class TaskSchedulerClass

        ' The real service is connected to here; this stand-in has no service to reach.
        Public Sub Connect()
        End Sub

        Public Function NewTask(ByVal Flags As Integer) As ITaskDefinition
            Return New TaskDefinition
        End Function

        Public Function GetFolder(ByVal Path As String) As ITaskFolder
            Return New TaskFolder
        End Function

    End Class

    Public Class TriggerCollection
        Inherits List(Of _TASK_TRIGGER_TYPE2)

        Public Sub Create(ByVal Type As _TASK_TRIGGER_TYPE2)
            Add(Type)
        End Sub

    End Class

    Public Class ActionCollection
        Inherits List(Of IExecAction)

        ' Only executable actions exist in this stand-in.
        Public Function Create(ByVal Type As _TASK_ACTION_TYPE) As IExecAction
            Dim action As New ExecAction
            Add(action)
            Return action
        End Function

    End Class

    Public Class RegistrationInfo
        Public Author As String
        Public Description As String
    End Class

    Public Class TaskSettings
        Public DisallowStartIfOnBatteries As Boolean = True
        Public StopIfGoingOnBatteries As Boolean = True
        Public RunOnlyIfIdle As Boolean
    End Class

    Public Class Principal
        Public RunLevel As _TASK_RUNLEVEL
    End Class

    Friend Class ExecAction
        Implements IExecAction

        Public Property Id As String Implements IExecAction.Id
        Public Property Path As String Implements IExecAction.Path
        Public Property WorkingDirectory As String Implements IExecAction.WorkingDirectory

    End Class

    Friend Class TaskDefinition
        Implements ITaskDefinition

        Public ReadOnly Property Triggers As New TriggerCollection Implements ITaskDefinition.Triggers
        Public ReadOnly Property RegistrationInfo As New RegistrationInfo Implements ITaskDefinition.RegistrationInfo
        Public ReadOnly Property Settings As New TaskSettings Implements ITaskDefinition.Settings
        Public ReadOnly Property Principal As New Principal Implements ITaskDefinition.Principal
        Public ReadOnly Property Actions As New ActionCollection Implements ITaskDefinition.Actions

    End Class

    Friend Class TaskFolder
        Implements ITaskFolder

        ' Every registration replaces the file of that name, as flag 6 (create or update) does.
        Public Sub RegisterTaskDefinition(ByVal Path As String, ByVal Definition As ITaskDefinition, ByVal Flags As Integer, ByVal UserId As String, ByVal Password As String, ByVal LogonType As _TASK_LOGON_TYPE, ByVal Sddl As String) Implements ITaskFolder.RegisterTaskDefinition
            Dim lines As New List(Of String)
            lines.Add("Name: " & Path)
            For Each trigger In Definition.Triggers
                lines.Add("Trigger: " & trigger.ToString)
            Next
            lines.Add("RunLevel: " & Definition.Principal.RunLevel.ToString)
            lines.Add("LogonType: " & LogonType.ToString)
            lines.Add("Author: " & Definition.RegistrationInfo.Author)
            For Each action In Definition.Actions
                lines.Add("Path: " & action.Path)
                lines.Add("WorkingDirectory: " & action.WorkingDirectory)
            Next
            System.IO.File.WriteAllLines(System.IO.Path.Combine(System.IO.Path.GetTempPath(), Path & ".txt"), lines)
        End Sub

    End Class

End Namespace
