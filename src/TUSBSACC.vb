' Declares functions exported by the native TUSBSACC.DLL so managed code can call them, each using
' the cdecl calling convention, so the caller clears the stack. Every call takes a Short device
' id, and all but the close routine return a Short. The module keeps no state of its own and does
' not enforce any order of calls.
Imports System.Runtime.InteropServices

Module TUSBSACC
    ''' <summary>
    ''' An empty body with DllImport makes the runtime bind the call to the named export when it is
    ''' first used.
    ''' </summary>
    <DllImport("TUSBSACC.DLL", EntryPoint:="Tusbs01acc_Device_Open", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01acc_Device_Open(ByVal id As Short) As Short
    End Function
    <DllImport("TUSBSACC.DLL", EntryPoint:="Tusbs01acc_Device_Close", CallingConvention:=CallingConvention.Cdecl)>
    Public Sub Tusbs01acc_Device_Close(ByVal id As Short)
    End Sub
    ''' <summary>
    ''' VB Byte, Short and Integer map to 8-, 16- and 32-bit native values, so each parameter's
    ''' width must match the DLL's export.
    ''' </summary>
    <DllImport("TUSBSACC.DLL", EntryPoint:="Tusbs01acc_Timer_Set", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01acc_Timer_Set(ByVal id As Short, ByVal ClockN As Byte, ByVal ClockM As Integer) As Short
    End Function
    <DllImport("TUSBSACC.DLL", EntryPoint:="Tusbs01acc_Input_Set", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01acc_Input_Set(ByVal id As Short, ByVal HPF As Byte, ByVal Range As Byte) As Short
    End Function
    <DllImport("TUSBSACC.DLL", EntryPoint:="Tusbs01acc_Sampling_Start", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01acc_Sampling_Start(ByVal id As Short, ByVal TrType As Byte, ByVal Level As Short, ByVal PreLen As Integer, ByVal TotalLen As Integer) As Short
    End Function
    ''' <summary>
    ''' ByRef passes status, ovf and leng as pointers, so the DLL writes its results into the
    ''' caller's variables.
    ''' </summary>
    <DllImport("TUSBSACC.DLL", EntryPoint:="Tusbs01acc_Status_Read", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01acc_Status_Read(ByVal id As Short, ByRef status As Byte, ByRef ovf As Byte, ByRef leng As Integer) As Short
    End Function
    ''' <summary>
    ''' The caller allocates data, and In/Out ensures that values the DLL writes are visible in the
    ''' managed array after the call. leng is passed by reference, so the DLL can both read and
    ''' change it.
    ''' </summary>
    <DllImport("TUSBSACC.DLL", EntryPoint:="Tusbs01acc_Memory_Read", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01acc_Memory_Read(ByVal id As Short, <[In](), Out()> ByVal data As Short(), ByRef leng As Integer) As Short
    End Function
    <DllImport("TUSBSACC.DLL", EntryPoint:="Tusbs01acc_Sampling_Stop", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01acc_Sampling_Stop(ByVal id As Short) As Short
    End Function
    <DllImport("TUSBSACC.DLL", EntryPoint:="Tusbs01acc_Memory_Clear", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01acc_Memory_Clear(ByVal id As Short) As Short
    End Function
    <DllImport("TUSBSACC.DLL", EntryPoint:="Tusbs01acc_Sampling_Trigger", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01acc_Sampling_Trigger(ByVal id As Short) As Short
    End Function
    ''' <summary>
    ''' Peak is passed by reference, so the DLL returns its byte result through it.
    ''' </summary>
    <DllImport("TUSBSACC.DLL", EntryPoint:="Tusbs01acc_FifoPeak", CallingConvention:=CallingConvention.Cdecl)>
    Public Function Tusbs01acc_FifoPeak(ByVal id As Short, ByRef Peak As Byte) As Short
    End Function
End Module
