' Wraps the native DinkeyChange library so callers use one set of functions whatever the bitness
' of the process. Each native routine is declared twice under the same alias, once against
' DinkeyChange.dll and once against DinkeyChange64.dll. Each public wrapper checks IntPtr.Size to
' pick the matching declaration, passes its arguments and ByRef outputs straight through, and
' returns the native status code unchanged. The constants supply masks for DCGetInfo and values to
' compare its results against, and GetProductCode reads one product code out of the flat byte
' buffer handed to DCGetInfo.
Imports System.Text

''' <summary>
''' DinkeyChange functions. Only one (DCGetInfo) can be called without a software key.
''' </summary>
Module DinkeyChange_code

    ' typemasks
    Public Const MAX_USB_DEVICES As Integer = 128
    ''' <summary>
    ''' Width of each product code slot in prodcode_array. GetProductCode reads slot index at offset
    ''' index * 9, so a buffer meant for N devices needs N * 9 bytes.
    ''' </summary>
    Public Const MAX_PRODCODE_LEN As Integer = 9
    Public Const TYPE_MASK_PRO As Integer = 1
    Public Const TYPE_MASK_FD As Integer = 2
    ''' <summary>
    ''' TYPE_MASK_ALL is the bitwise Or of the two type masks, 1 Or 2 = 3.
    ''' </summary>
    Public Const TYPE_MASK_ALL As Integer = 3

    ' modelmasks
    Public Const MODEL_MASK_LITE As Integer = 1
    Public Const MODEL_MASK_PLUS As Integer = 2
    Public Const MODEL_MASK_NET As Integer = 4
    ''' <summary>
    ''' MODEL_MASK_ALL is 1 Or 2 Or 4 = 7, covering LITE, PLUS and NET.
    ''' </summary>
    Public Const MODEL_MASK_ALL As Integer = 7
    ''' <summary>
    ''' MODEL_MASK_DEFAULT is 2 Or 4 = 6, so it selects PLUS and NET but leaves out LITE.
    ''' </summary>
    Public Const MODEL_MASK_DEFAULT As Integer = 6

    ' DCGetInfo() definitions for type and model
    Public Const TYPE_PRO As Integer = 1
    Public Const TYPE_FD As Integer = 2

    ''' <summary>
    ''' The model values for LITE, PLUS and NET5 are numerically equal to the matching model mask
    ''' bits. MODEL_NETU is 7, the same number as MODEL_MASK_ALL.
    ''' </summary>
    Public Const MODEL_LITE As Integer = 1
    Public Const MODEL_PLUS As Integer = 2
    Public Const MODEL_NET5 As Integer = 4
    Public Const MODEL_NETU As Integer = 7
    '
    ' VB Declarations:
    '
    Public Declare Function DCGetInfo32 Lib "DinkeyChange.dll" Alias "DCGetInfo" (ByVal type_mask As Integer, ByVal model_mask As Integer, ByVal prodcode_mask As String, ByVal array_length As Integer, ByRef num_found As Integer, ByVal type_array() As Integer, ByVal model_array() As Integer, ByVal prodcode_array() As Byte, ByVal dongle_number() As UInt32, ByVal update_number() As Integer) As Integer
    ''' <summary>
    ''' These declarations carry no Ansi or Unicode modifier, so VB marshals their String arguments
    ''' as ANSI.
    ''' </summary>
    Public Declare Function DCGetDiagnosticInfo32 Lib "DinkeyChange.dll" Alias "DCGetDiagnosticInfo" (ByVal filename As String) As Integer
    Public Declare Function DCDoUpdateCodeString32 Lib "DinkeyChange.dll" Alias "DCDoUpdateCodeString" (ByVal update_code_string As String, ByRef confirmation_code As Integer, ByRef extended_error As Integer) As Integer
    Public Declare Function DCDoUpdateCodeFromFile32 Lib "DinkeyChange.dll" Alias "DCDoUpdateCodeFromFile" (ByVal filename As String, ByRef confirmation_code As Integer, ByRef extended_error As Integer) As Integer

    Public Declare Function DCRestoreDinkeyFDLite32 Lib "DinkeyChange.dll" Alias "DCRestoreDinkeyFDLite" () As Integer

    Public Declare Function DCGetMachineID32 Lib "DinkeyChange.dll" Alias "DCGetMachineID" (ByRef machineID As UInt32, ByRef extended_error As Integer) As Integer

    Public Declare Function DCDownloadSoftwareKey32 Lib "DinkeyChange.dll" Alias "DCDownloadSoftwareKey" (ByVal machineID As UInt32, ByRef extended_error As Integer) As Integer

    '
    ' VB Declarations:
    '
    Public Declare Function DCGetInfo64 Lib "DinkeyChange64.dll" Alias "DCGetInfo" (ByVal type_mask As Integer, ByVal model_mask As Integer, ByVal prodcode_mask As String, ByVal array_length As Integer, ByRef num_found As Integer, ByVal type_array() As Integer, ByVal model_array() As Integer, ByVal prodcode_array() As Byte, ByVal dongle_number() As UInt32, ByVal update_number() As Integer) As Integer
    ''' <summary>
    ''' The 64-bit set has the same signatures and aliases as the 32-bit set, so each wrapper passes
    ''' identical arguments to whichever one it picks.
    ''' </summary>
    Public Declare Function DCGetDiagnosticInfo64 Lib "DinkeyChange64.dll" Alias "DCGetDiagnosticInfo" (ByVal filename As String) As Integer
    Public Declare Function DCDoUpdateCodeString64 Lib "DinkeyChange64.dll" Alias "DCDoUpdateCodeString" (ByVal update_code_string As String, ByRef confirmation_code As Integer, ByRef extended_error As Integer) As Integer
    Public Declare Function DCDoUpdateCodeFromFile64 Lib "DinkeyChange64.dll" Alias "DCDoUpdateCodeFromFile" (ByVal filename As String, ByRef confirmation_code As Integer, ByRef extended_error As Integer) As Integer

    Public Declare Function DCRestoreDinkeyFDLite64 Lib "DinkeyChange64.dll" Alias "DCRestoreDinkeyFDLite" () As Integer

    Public Declare Function DCGetMachineID64 Lib "DinkeyChange64.dll" Alias "DCGetMachineID" (ByRef machineID As UInt32, ByRef extended_error As Integer) As Integer
    Public Declare Function DCDownloadSoftwareKey64 Lib "DinkeyChange64.dll" Alias "DCDownloadSoftwareKey" (ByVal machineID As UInt32, ByRef extended_error As Integer) As Integer


    ''' <summary>
    ''' The caller allocates all five arrays and passes them as they are, and array_length is
    ''' forwarded unchecked. num_found comes back through the ByRef argument.
    ''' </summary>
    Public Function DCGetInfo(ByVal type_mask As Integer, ByVal model_mask As Integer, ByVal prodcode_mask As String, ByVal array_length As Integer, ByRef num_found As Integer, ByVal type_array() As Integer, ByVal model_array() As Integer, ByVal prodcode_array() As Byte, ByVal dongle_number() As UInt32, ByVal update_number() As Integer) As Integer
        Dim ret_val As Integer
        ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one. This check loads only the
        ' DLL that matches the process, because loading the other one would raise
        ' BadImageFormatException.
        If IntPtr.Size = 4 Then
            ret_val = DCGetInfo32(type_mask, model_mask, prodcode_mask, array_length, num_found, type_array, model_array, prodcode_array, dongle_number, update_number)
        Else
            ret_val = DCGetInfo64(type_mask, model_mask, prodcode_mask, array_length, num_found, type_array, model_array, prodcode_array, dongle_number, update_number)
        End If
        Return ret_val
    End Function

    Public Function DCGetDiagnosticInfo(ByVal filename As String) As Integer
        Dim ret_val As Integer
        If IntPtr.Size = 4 Then
            ret_val = DCGetDiagnosticInfo32(filename)
        Else
            ret_val = DCGetDiagnosticInfo64(filename)
        End If
        Return ret_val
    End Function

    ''' <summary>
    ''' confirmation_code and extended_error are ByRef here and in both declarations, so whatever
    ''' the native call writes reaches the caller.
    ''' </summary>
    Public Function DCDoUpdateCodeString(ByVal update_code_string As String, ByRef confirmation_code As Integer, ByRef extended_error As Integer) As Integer
        Dim ret_val As Integer
        If IntPtr.Size = 4 Then
            ret_val = DCDoUpdateCodeString32(update_code_string, confirmation_code, extended_error)
        Else
            ret_val = DCDoUpdateCodeString64(update_code_string, confirmation_code, extended_error)
        End If
        Return ret_val
    End Function

    Public Function DCDoUpdateCodeFromFile(ByVal filename As String, ByRef confirmation_code As Integer, ByRef extended_error As Integer) As Integer
        Dim ret_val As Integer
        If IntPtr.Size = 4 Then
            ret_val = DCDoUpdateCodeFromFile32(filename, confirmation_code, extended_error)
        Else
            ret_val = DCDoUpdateCodeFromFile64(filename, confirmation_code, extended_error)
        End If
        Return ret_val
    End Function

    Public Function DCRestoreDinkeyFDLite() As Integer
        Dim ret_val As Integer
        If IntPtr.Size = 4 Then
            ret_val = DCRestoreDinkeyFDLite32()
        Else
            ret_val = DCRestoreDinkeyFDLite64()
        End If
        Return ret_val
    End Function

    ''' <summary>
    ''' machineID is an output here and an input to DCDownloadSoftwareKey, so the value this returns
    ''' can be passed straight to that call.
    ''' </summary>
    Public Function DCGetMachineID(ByRef machineID As UInt32, ByRef extended_error As Integer) As Integer
        Dim ret_val As Integer
        If IntPtr.Size = 4 Then
            ret_val = DCGetMachineID32(machineID, extended_error)
        Else
            ret_val = DCGetMachineID64(machineID, extended_error)
        End If
        Return ret_val
    End Function

    Public Function DCDownloadSoftwareKey(ByVal machineID As UInt32, ByRef extended_error As Integer) As Integer
        Dim ret_val As Integer
        If IntPtr.Size = 4 Then
            ret_val = DCDownloadSoftwareKey32(machineID, extended_error)
        Else
            ret_val = DCDownloadSoftwareKey64(machineID, extended_error)
        End If
        Return ret_val
    End Function
#Region "UtilityFunctions"
    '
    ' Utility function for converting ASCII to String. You may want to place this in your own Utility function module.
    '
    Public Function GetProductCode(ByRef prodcode As Byte(), ByVal index As Integer) As String

        Dim ascii As New ASCIIEncoding()

        Dim length As Integer
        length = 0

        ' determine the length of the ASCII code
        For length = 0 To MAX_PRODCODE_LEN - 1
            ' A zero byte ends the code early. If no zero appears, the loop runs to completion and
            ' VB leaves the counter at 9, one past the end value, so the full slot is read. For
            ' example, for index 2 the loop scans bytes 18 to 26, and if byte 21 is zero, length
            ' is 3.
            If prodcode(index * MAX_PRODCODE_LEN + length) = 0 Then
                Exit For
            End If
        Next length

        ' Decodes length bytes starting at the slot's offset. If the slot's first byte is zero,
        ' length is 0 and the result is an empty string.
        Return ascii.GetString(prodcode, index * MAX_PRODCODE_LEN, length)
    End Function
#End Region

End Module
