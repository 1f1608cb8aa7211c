' Declares the native entry points of TUSBSVI1.DLL and maps their numeric status codes to Japanese
' message text. Each entry point takes the unit id as a Short, and all of them except Device_Close
' return a Short status in which 0 means success. mdlDevice uses these declarations to open a
' unit, set its timer and input range, and later stop sampling and close the unit. A nonzero
' status is turned into display text by Tusbs01vin1_GetErrMessage.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

Module TUSBSVI1
    ''' <summary>
    ''' Each declaration uses the Cdecl calling convention, which has to match how the DLL exports
    ''' its functions.
    ''' </summary>
    <DllImport("TUSBSVI1.DLL", EntryPoint:="Tusbs01vin1_Device_Open", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01vin1_Device_Open(ByVal id As Short) As Short
    End Function

    <DllImport("TUSBSVI1.DLL", EntryPoint:="Tusbs01vin1_Device_Close", CallingConvention:=CallingConvention.Cdecl)>
    Public Sub Tusbs01vin1_Device_Close(ByVal id As Short)
    End Sub

    ''' <summary>
    ''' ClockN comes before ClockM here, the reverse of CalcSmpclock(m, n).
    ''' </summary>
    <DllImport("TUSBSVI1.DLL", EntryPoint:="Tusbs01vin1_Timer_Set", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01vin1_Timer_Set(ByVal id As Short, ByVal ClockN As Byte, _
                                          ByVal ClockM As Integer) As Short
    End Function

    <DllImport("TUSBSVI1.DLL", EntryPoint:="Tusbs01vin1_Input_Set", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01vin1_Input_Set(ByVal id As Short, ByVal Range As Byte) As Short
    End Function

    <DllImport("TUSBSVI1.DLL", EntryPoint:="Tusbs01vin1_Sampling_Start", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01vin1_Sampling_Start(ByVal id As Short, ByVal TrType As Byte, _
                                               ByVal Level As Short, _
                                               ByVal PreLen As Integer, _
                                               ByVal TotalLen As Integer) As Short
    End Function

    ''' <summary>
    ''' The status, overflow and length results come back through ByRef arguments, so the marshaller
    ''' passes pointers for the DLL to write into.
    ''' </summary>
    <DllImport("TUSBSVI1.DLL", EntryPoint:="Tusbs01vin1_Status_Read", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01vin1_Status_Read(ByVal id As Short, _
                                            ByRef status As Byte, _
                                            ByRef ovf As Byte, _
                                            ByRef leng As Integer) As Short
    End Function

    ''' <summary>
    ''' The In/Out attributes on the Short array make the values the DLL stores in it visible in the
    ''' caller's managed array after the call.
    ''' </summary>
    <DllImport("TUSBSVI1.DLL", EntryPoint:="Tusbs01vin1_Memory_Read", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01vin1_Memory_Read(ByVal id As Short, _
                                            <[In](), Out()> ByVal data() As Short, _
                                            ByRef leng As Integer) As Short
    End Function

    <DllImport("TUSBSVI1.DLL", EntryPoint:="Tusbs01vin1_Sampling_Stop", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01vin1_Sampling_Stop(ByVal id As Short) As Short
    End Function

    <DllImport("TUSBSVI1.DLL", EntryPoint:="Tusbs01vin1_Memory_Clear", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01vin1_Memory_Clear(ByVal id As Short) As Short
    End Function

    <DllImport("TUSBSVI1.DLL", EntryPoint:="Tusbs01vin1_Sampling_Trigger", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01vin1_Sampling_Trigger(ByVal id As Short) As Short
    End Function

    ''' <summary>
    ''' The peak value is returned through the ByRef byte, and the function result is the usual
    ''' status code.
    ''' </summary>
    <DllImport("TUSBSVI1.DLL", EntryPoint:="Tusbs01vin1_FifoPeak", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01vin1_FifoPeak(ByVal id As Short, ByRef Peak As Byte) As Short
    End Function

    ''' <summary>
    ''' Codes 0 to 9 each map to a fixed message, and code 0 means the call completed normally. Any
    ''' other value, including a negative one, falls to Case Else and gets the generic unknown-error
    ''' text.
    ''' </summary>
    Public Function Tusbs01vin1_GetErrMessage(ByVal retcode As Short) As String
        Dim retstr As String

        Select Case retcode
            Case 0
                retstr = "正常終了しました"
            Case 1
                retstr = "ID番号が不正です"
            Case 2
                retstr = "ドライバがインストールされていません"
            Case 3
                retstr = "すでにデバイスはオープンされています"
            Case 4
                retstr = "接続されている台数が多すぎます"
            Case 5
                retstr = "オープンできませんでした"
            Case 6
                retstr = "デバイスがみつかりません"
            Case 7
                retstr = "オープンされていません"
            Case 8
                retstr = "パラメータエラー"
            Case 9
                retstr = "USB通信エラーです"
            Case Else
                retstr = "不明なエラーです"
        End Select
        Tusbs01vin1_GetErrMessage = retstr
    End Function
End Module
