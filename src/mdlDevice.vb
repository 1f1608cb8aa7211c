' Runs the per-channel device sequences, using the channel number as the device id and
' gCHSampling(chno) for its settings and flags.
Option Explicit On
Option Strict On

Module mdlDevice
    Public Const MeasDebug As Short = 0

    ''' <summary>
    ''' Returns 0 only if the open, the timer setting and the range setting all succeed. Otherwise
    ''' it returns the first nonzero status from the DLL.
    ''' </summary>
    Public Function DeviceOpen(ByVal chno As Short) As Short
        Dim retcode As Short

        retcode = 99
        retcode = Tusbs01vin1_Device_Open(chno)
        If retcode = 0 Then
            retcode = DevSamplingSet(chno)
        End If
        DeviceOpen = retcode

    End Function
    Public Sub DeviceClose(ByVal chno As Short)
        gCHSampling(chno).devflg = False
        Tusbs01vin1_Device_Close(chno)
    End Sub
    Public Function DevSamplingSet(ByVal chno As Short) As Short
        Dim retcode As Short

        retcode = 99
        retcode = Tusbs01vin1_Timer_Set(chno, gCHSampling(chno).setting.ClockN, gCHSampling(chno).setting.ClockM)
        If retcode = 0 Then
            retcode = Tusbs01vin1_Input_Set(chno, gCHSampling(chno).setting.rangeflg)
        End If
        DevSamplingSet = retcode
    End Function

    ''' <summary>
    ''' The Sampling_Stop status is ignored, and the device is closed with devflg cleared either
    ''' way.
    ''' </summary>
    Public Sub CHStopClose(ByVal chno As Short)
        Tusbs01vin1_Sampling_Stop(chno)
        DeviceClose(chno)
    End Sub

    Public Function StopCHSampling(ByVal chno As Short) As Short
        Dim retcode As Short

        ' mflg is cleared before the stop call, so it reads False even when the stop returns an
        ' error.
        gCHSampling(chno).mflg = False
        retcode = Tusbs01vin1_Sampling_Stop(chno)
        StopCHSampling = retcode
    End Function

    Public Sub DispDevErrorMsg(ByRef ErrCode As Short)
        Dim errlm As String
        errlm = Tusbs01vin1_GetErrMessage(ErrCode)

        DispErrorMessage(errlm)
    End Sub

End Module
