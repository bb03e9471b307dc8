Module Module1
    ''' <summary>
    ''' dteStopTime is only meaningful once blnStopTimeSelected is True.
    ''' </summary>
    Public dteStopTime As Date
    Public blnStopTimeSelected As Boolean
    Public blnShutdownComputer As Boolean   'true if you want to shut the computer down after the app stops


#Region "Power Management"

    Public Class PowerManagement

        ''' <summary>
        ''' The private constructor prevents instances; all members are Shared.
        ''' </summary>
        Private Sub New()
            ' classes should always have a private constructor
        End Sub


        ''' <summary> 
        ''' Disable power saving for display and system standby. 
        ''' </summary> 
        ''' <returns>The previous state.</returns> 
        Public Shared Function DisablePowerSaving() As EXECUTION_STATE
            ' With ES_CONTINUOUS, these requirements stay in force for this thread until another
            ' ES_CONTINUOUS call replaces them.
            Return NativeMethods.SetThreadExecutionState( _
                EXECUTION_STATE.ES_CONTINUOUS Or _
                EXECUTION_STATE.ES_DISPLAY_REQUIRED Or _
                EXECUTION_STATE.ES_SYSTEM_REQUIRED)
        End Function


        ''' <summary> 
        ''' Enable power saving for display and system standby. 
        ''' </summary> 
        ''' <returns>The previous state.</returns>
        Public Shared Function EnablePowerSaving() As EXECUTION_STATE
            ' ES_CONTINUOUS alone clears the display and system requirements set by
            ' DisablePowerSaving.
            Return NativeMethods.SetThreadExecutionState(EXECUTION_STATE.ES_CONTINUOUS)
        End Function


        <Flags()> _
        Public Enum EXECUTION_STATE As Integer
            ''' <summary>
            ''' &amp;H80000000 is negative as an Integer, so combine these flags with Or, not
            ''' addition.
            ''' </summary>
            ES_CONTINUOUS = &H80000000
            ES_USER_PRESENT = &H4
            ES_DISPLAY_REQUIRED = &H2
            ES_SYSTEM_REQUIRED = &H1
        End Enum


        Private Class NativeMethods

            ''' <summary> 
            ''' Wrapper method for the SetThreadExecutionState Win32 API function. 
            ''' </summary> 
            ''' <remarks> 
            ''' SetThreadExecutionState is used to enable or disable power management 
            ''' when user activity occurs.</remarks> 
            Friend Declare Function SetThreadExecutionState Lib "kernel32" (ByVal esFlags As EXECUTION_STATE) As EXECUTION_STATE
        End Class
    End Class
#End Region
End Module
