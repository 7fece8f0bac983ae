' Declares the native entry points of UniKey.DLL and wraps them in shared methods that find a
' hardware key, log on to it, and read or write licence data kept in its memory, numbered modules,
' soft ID and clock. Every wrapper uses the shared Handle field, so LogIn or AdminLogIn must
' succeed first and LogOut sets Handle back to -1. Most wrappers turn any nonzero native return
' code into an exception that carries the code, and UK_Msg names those codes. Licence text sits at
' fixed byte offsets in key memory, feature flags and counters sit in numbered modules, and the
' expiry date is kept either in time module 1 or in memory, depending on the key's type code.
Option Compare Text

Imports System.Runtime.InteropServices

''' <summary>
''' Holds only shared members, so there is one key session per process, and every wrapper works on
''' the Handle set by the last successful logon.
''' </summary>
Public Class BelroroUniKey
    ''' <summary>
    ''' Session handle from the native Find calls; -1 means no session, and LogIn, AdminLogIn and
    ''' LogOut restore that value while GetLockStatus tests for it. It is a Long, so VB converts it
    ''' each time it is passed to the UInt16 handle parameters.
    ''' </summary>
    Public Shared Handle As Long = -1
    ''' <summary>
    ''' Takes the second password argument as it stands after the Find calls at logon; CheckAppID
    ''' appends it to the expected identity string, so it must be set before that check runs.
    ''' </summary>
    Public Shared HID As Long
    'extern "C" _declspec(dllimport)int UniKey_Find(unsigned short * pHandle,//3
    '                                              unsigned long * pPassword1,//2
    '                                              unsigned long * pPassword2);

    'extern "C" _declspec(dllimport)int UniKey_Find_Next(unsigned short * pHandle,
    '                                                   unsigned long * pPassword1,
    '                                                   unsigned long * pPassword2);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Find(ByRef pHandle As UInt16, ByRef pPassword1 As UInt32, ByRef pPassword2 As UInt32) As Integer
    End Function

    ''' <summary>
    ''' Continues the search begun by UniKey_Find and fills the same three ByRef arguments for the
    ''' next key; the logon routines keep calling it until it returns nonzero.
    ''' </summary>
    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Find_Next(ByRef pHandle As UInt16, ByRef pPassword1 As UInt32, ByRef pPassword2 As UInt32) As Integer
    End Function

    '  extern "C" _declspec(dllimport)int UniKey_Lock(unsigned short * pHandle);
    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Lock(ByRef pHandle As UInt16) As Integer
    End Function

    '    extern "C" _declspec(dllimport)int UniKey_UnLock(unsigned short * pHandle);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_UnLock(ByRef pHandle As UInt16) As Integer
    End Function

    '    extern "C" _declspec(dllimport)int UniKey_User_Logon(unsigned short * pHandle,
    '                                                         unsigned short * pPassword1,
    '                                                         unsigned short * pPassword2);


    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_User_Logon(ByRef pHandle As UInt16, ByRef pPassword1 As UInt16, ByRef pPassword2 As UInt16) As Integer
    End Function

    '  extern "C" _declspec(dllimport)int UniKey_Vender_Logon(unsigned short * pHandle,
    '                                                       unsigned short * pPassword1,
    '                                                       unsigned short * pPassword2,
    '                                                       unsigned short * pPassword3,
    '                                                       unsigned short * pPassword4);


    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Vender_Logon(ByRef pHandle As UInt16, ByRef pPassword1 As UInt16, ByRef pPassword2 As UInt16, ByRef pPassword3 As UInt16, ByRef pPassword4 As UInt16) As Integer
    End Function


    '    extern "C" _declspec(dllimport)int UniKey_Logoff(unsigned short * pHandle);
    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Logoff(ByRef pHandle As UInt16) As Integer
    End Function

    '    extern "C" _declspec(dllimport)int UniKey_Get_Type(unsigned short * pHandle,
    '                                                       unsigned long * pType);
    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Get_Type(ByRef pHandle As UInt16, ByRef pType As UInt32) As Integer
    End Function


    ' extern "C" _declspec(dllimport)int UniKey_Read_Memory(unsigned short * pHandle,
    '                                                       unsigned short * pStartAddress,
    '                                                       unsigned short * pBufferLength,
    '                                                       unsigned char * buffer);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Read_Memory(ByRef pHandle As UInt16, ByRef pStartAddress As UInt16, ByRef pBufferLength As UInt16, ByRef buffer As Byte) As Integer
    End Function

    '   extern "C" _declspec(dllimport)int UniKey_Write_Memory(unsigned short * pHandle,
    '                                                        unsigned short * pStartAddress,
    '                                                        unsigned short * pBufferLength,
    '                                                        unsigned char * buffer);


    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Write_Memory(ByRef pHandle As UInt16, ByRef pStartAddress As UInt16, ByRef pBufferLength As UInt16, ByRef buffer As Byte) As Integer
    End Function


    '    extern "C" _declspec(dllimport)int UniKey_Random(unsigned short * pHandle,
    '                                                   unsigned short * pReturn1,
    '                                                  unsigned short * pReturn2,
    '                                                 unsigned short * pReturn3,
    '                                                unsigned long long* pReturn4);


    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Random(ByRef pHandle As UInt16, ByRef pReturn1 As UInt16, ByRef pReturn2 As UInt16, ByRef pReturn3 As UInt16, ByRef pReturn4 As Int64) As Integer
    End Function


    '    extern "C" _declspec(dllimport)int UniKey_Seed(unsigned short * pHandle,
    '                                               unsigned long * pSeed,
    '                                              unsigned short * pReturn1,
    '                                             unsigned short * pReturn2,
    '                                            unsigned short * pReturn3,
    '                                           unsigned short*pReturn4);


    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Seed(ByRef pHandle As UInt16, ByRef pSeed As UInt32, ByRef pReturn1 As UInt16, ByRef pReturn2 As UInt16, ByRef pReturn3 As UInt16, ByRef pReturn4 As UInt16) As Integer
    End Function

    '    extern "C" _declspec(dllimport)int UniKey_Write_SoftID(unsigned short * pHandle,
    '                                                                    unsigned long * pSoftID);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Write_SoftID(ByRef pHandle As UInt16, ByRef pSoftID As UInt32) As Integer
    End Function

    'extern "C" _declspec(dllimport)int UniKey_Read_SoftID(unsigned short * pHandle,
    '                                                          unsigned long * pSoftID);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Read_SoftID(ByRef pHandle As UInt16, ByRef pSoftID As UInt32) As Integer
    End Function

    '    extern "C" _declspec(dllimport)int UniKey_Set_Module(unsigned short * pHandle,
    '                                                           unsigned short * pModule,
    '                                                          unsigned short * pValue,
    '                                                         unsigned short * pDecrease);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Set_Module(ByRef pHandle As UInt16, ByRef pModule As UInt16, ByRef pValue As UInt16, ByRef pDecrease As UInt16) As Integer
    End Function

    '    extern "C" _declspec(dllimport)int UniKey_Get_Module(unsigned short * pHandle,
    '                                                           unsigned short * pModule,
    '                                                          unsigned short * pValue);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Get_Module(ByRef pHandle As UInt16, ByRef pModule As UInt16, ByRef pValue As UInt16) As Integer
    End Function

    '  extern "C" _declspec(dllimport)int UniKey_Check_Module(unsigned short * pHandle,
    '                                                                unsigned short * pModule,
    '                                                                unsigned short * pValue,
    '                                                                unsigned short * pDecrease);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Check_Module(ByRef pHandle As UInt16, ByRef pModule As UInt16, ByRef pValue As UInt16, ByRef pDecrease As UInt16) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Write_Arithmetic(unsigned short * pHandle,
    '                                                                     unsigned short * pStartAddress,
    '                                                                    unsigned char * pBuffer);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Write_Arithmetic(ByRef pHandle As UInt16, ByRef pStartAddress As UInt16, ByRef pBuffer As Byte) As Integer
    End Function

    '   extern "C" _declspec(dllimport)int UniKey_Calculate1(unsigned short * pHandle,
    '                                                        unsigned long * pStartAddress,
    '                                                       unsigned long * pModule,
    '                                                      unsigned short * pRegisterA,
    '                                                     unsigned short * pRegisterB,
    '                                                    unsigned short * pRegisterC,
    '                                                   unsigned short * pRegisterD);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Calculate1(ByRef pHandle As UInt16, ByRef pStartAddress As UInt32, ByRef pModule As UInt32, ByRef pRegisterA As UInt16, ByRef pRegisterB As UInt16, ByRef pRegisterC As UInt16, ByRef pRegisterD As UInt16) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Calculate2(unsigned short * pHandle,
    '                                                       unsigned long * pStartAddress,
    '                                                      unsigned long * pModule,
    '                                                     unsigned short * pRegisterA,
    '                                                    unsigned short * pRegisterB,
    '                                                   unsigned short * pRegisterC,
    '                                                  unsigned short * pRegisterD);


    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Calculate2(ByRef pHandle As UInt16, ByRef pStartAddress As UInt32, ByRef pModule As UInt32, ByRef pRegisterA As UInt16, ByRef pRegisterB As UInt16, ByRef pRegisterC As UInt16, ByRef pRegisterD As UInt16) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Calculate3(unsigned short * pHandle,
    '                                                 unsigned long * pStartAddress,
    '                                                unsigned long * pModule,
    '                                               unsigned short * pRegisterA,
    '                                              unsigned short * pRegisterB,
    '                                             unsigned short * pRegisterC,
    '                                            unsigned short * pRegisterD);


    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Calculate3(ByRef pHandle As UInt16, ByRef pStartAddress As UInt32, ByRef pModule As UInt32, ByRef pRegisterA As UInt16, ByRef pRegisterB As UInt16, ByRef pRegisterC As UInt16, ByRef pRegisterD As UInt16) As Integer
    End Function

    '    extern "C" _declspec(dllimport)int UniKey_Module_Decrase(unsigned short * pHandle,unsigned short * pModule);


    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Module_Decrase(ByRef pHandle As UInt16, ByRef pModule As UInt16) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Generate_New_Password(unsigned short * pHandle,// 1
    '                                                                      unsigned long * pSeed,//1

    '                                                                     unsigned short * pPassword1,//2
    '                                                                    unsigned short * pPassword2,//2
    '                                                                   unsigned short * pPassword3,//2
    '                                                                  unsigned short * pPassword4);//2

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Generate_New_Password(ByRef pHandle As UInt16, ByRef pSeed As UInt32, ByRef pPassword1 As UInt16, ByRef pPassword2 As UInt16, ByRef pPassword3 As UInt16, ByRef pPassword4 As UInt16) As Integer
    End Function

    '    extern "C" _declspec(dllimport)int UniKey_Generate_Key(unsigned short * pHandle,
    '                                                             unsigned long * pKeyNumber);//1
    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Generate_Key(ByRef pHandle As UInt16, ByRef pKeyNumber As UInt32) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Encrypt(unsigned short * pHandle,
    '                                                    unsigned long * pKeyNumber,
    '                                                   unsigned long * pBufferLength,
    '                                                  unsigned char * pBuffer);
    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Encrypt(ByRef pHandle As UInt16, ByRef pKeyNumber As UInt32, ByRef pBufferLength As UInt32, ByRef pBuffer As Byte) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Decrypt(unsigned short * pHandle,
    '                                                          unsigned long * pKeyNumber,
    '                                                         unsigned long * pBufferLength,
    '                                                        unsigned char * pBuffer);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Decrypt(ByRef pHandle As UInt16, ByRef pKeyNumber As UInt32, ByRef pBufferLength As UInt32, ByRef pBuffer As Byte) As Integer
    End Function

    '    extern "C" _declspec(dllimport)int UniKey_MD5(unsigned short * pHandle,
    '                                                 unsigned long * pBufferLength,
    '                                                unsigned char * pBuffer);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_MD5(ByRef pHandle As UInt16, ByRef pBufferLength As UInt32, ByRef pBuffer As Byte) As Integer
    End Function


    '    extern "C" _declspec(dllimport)int UniKey_Write_UpdateTag(unsigned short * pHandle,
    '                                                                     unsigned long * pUpdateTag);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Write_UpdateTag(ByRef pHandle As UInt16, ByRef pUpdateTag As UInt32) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Read_UpdateTag(unsigned short * pHandle,
    '                                                                    unsigned long* pUpdateTag);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Read_UpdateTag(ByRef pHandle As UInt16, ByRef pUpdateTag As UInt32) As Integer
    End Function

    '    extern "C" _declspec(dllimport)int UniKey_Set_Time(unsigned short * pHandle,
    '                                                        unsigned long * pYear,
    '                                                       unsigned long * pMonth,
    '                                                      unsigned short * pDay,
    '                                                     unsigned short * pHour,
    '                                                    unsigned short * pMinute,
    '                                                   unsigned short * pSecond);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Set_Time(ByRef pHandle As UInt16, ByRef pYear As UInt32, ByRef pMonth As UInt32, ByRef pDay As UInt16, ByRef pHour As UInt16, ByRef pMinute As UInt16, ByRef pSecond As UInt16) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Set_Time_Now(unsigned short * pHandle);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Set_Time_Now(ByRef pHandle As UInt16) As Integer
    End Function

    '    extern "C" _declspec(dllimport)int UniKey_Get_Time(unsigned short * pHandle,
    '                                                          unsigned long * pYear,
    '                                                         unsigned long * pMonth,
    '                                                        unsigned short * pDay,
    '                                                       unsigned short * pHour,
    '                                                      unsigned short * pMinute,
    '                                                     unsigned short * pSecond);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Get_Time(ByRef pHandle As UInt16, ByRef pYear As UInt32, ByRef pMonth As UInt32, ByRef pDay As UInt16, ByRef pHour As UInt16, ByRef pMinute As UInt16, ByRef pSecond As UInt16) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Erase_Time_Module(unsigned short * pHandle,
    '                                                                       unsigned long * pModule);


    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Erase_Time_Module(ByRef pHandle As UInt16, ByRef pModule As UInt32) As Integer
    End Function

    '    extern "C" _declspec(dllimport)int UniKey_Set_Time_Module_Start_Time(unsigned short * pHandle,
    '                                                                               unsigned long * pModule,
    '                                                                              unsigned short * pYear,
    '                                                                             unsigned short * pMonth,
    '                                                                            unsigned short * pDay,
    '                                                                           unsigned short * pHour);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Set_Time_Module_Start_Time(ByRef pHandle As UInt16, ByRef pModule As UInt32, ByRef pYear As UInt16, ByRef pMonth As UInt16, ByRef pDay As UInt16, ByRef pHour As UInt16) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Set_Time_Module_Start_Time_Now(unsigned short * pHandle,
    '                                                                                   unsigned long * pModule);
    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Set_Time_Module_Start_Time_Now(ByRef pHandle As UInt16, ByRef pModule As UInt32) As Integer
    End Function
    ''' <summary>
    ''' Takes the same handle and module arguments as the start-time-now entry above it.
    ''' </summary>
    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Set_Time_Module_Start_Time_Now_PC(ByRef pHandle As UInt16, ByRef pModule As UInt32) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Set_Time_Module_End_Time(unsigned short * pHandle,
    '                                                                             unsigned long * pModule,
    '                                                                            unsigned short * pYear,
    '                                                                           unsigned short * pMonth,
    '                                                                          unsigned short * pDay,
    '                                                                         unsigned short * pHour);

    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Set_Time_Module_End_Time(ByRef pHandle As UInt16, ByRef pModule As UInt32, ByRef pYear As UInt16, ByRef pMonth As UInt16, ByRef pDay As UInt16, ByRef pHour As UInt16) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Set_Time_Module_Duration(unsigned short * pHandle,
    '                                                                             unsigned long * pModule,
    '                                                                            unsigned long * pDays,
    '                                                                           unsigned short * pHours);



    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Set_Time_Module_Duration(ByRef pHandle As UInt16, ByRef pModule As UInt32, ByRef pDays As UInt32, ByRef pHours As UInt16) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Check_Time_Module(unsigned short * pHandle,
    '                                                                       unsigned long * pModule,
    '                                                                      unsigned short * pYear,
    '                                                                     unsigned short * pMonth,
    '                                                                    unsigned short * pDay,
    '                                                                   unsigned short * pHour);
    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Check_Time_Module(ByRef pHandle As UInt16, ByRef pModule As UInt32, ByRef pYear As UInt16, ByRef pMonth As UInt16, ByRef pDay As UInt16, ByRef pHour As UInt16) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Check_Time_Module_Now(unsigned short * pHandle,
    '                                                                           unsigned long * pModule,
    '                                                                          unsigned long * RemainDays,
    '                                                                         unsigned short * RemainHours);
    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Check_Time_Module_Now(ByRef pHandle As UInt16, ByRef pModule As UInt32, ByRef RemainDays As UInt32, ByRef RemainHours As UInt16) As Integer
    End Function

    'extern "C" _declspec(dllimport)int UniKey_Check_Time_Module_Now_PC(unsigned short * pHandle,unsigned long * pModule);
    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Check_Time_Module_Now_PC(ByRef pHandle As UInt16, ByRef pModule As UInt32) As Integer
    End Function
    '    extern "C" _declspec(dllimport)int UniKey_Get_Version(unsigned short * pHandle,
    '                                                                         unsigned long* pVersion);
    <DllImport("UniKey.DLL", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Public Shared Function UniKey_Get_Version(ByRef pHandle As UInt16, ByRef lp1 As UInt32) As Integer
    End Function
    ''' <summary>
    ''' Return codes of the native calls: 0 is success and every other value is a failure code that
    ''' the wrappers put into their exception text. ERROR_UNIKEY_TIME_MODULE_OVERDUR is tested by
    ''' name, and the logon routines test the literal 107, which is the value of
    ''' NET_UNIKEY_TOO_MANY_CLIENT.
    ''' </summary>
    Enum UK_Msg
        SUCCESS = &H0
        ERROR_UNIKEY_NOT_FOUND = &HC8
        ERROR_UNIKEY_INVALID_PASSWORD = &HC9
        ERROR_UNIKEY_INVALID_PASSWORD_OR_ID = &HCA
        ERROR_UNIKEY_SET_SOFTID_FAILED = &HCB
        ERROR_INVALID_ADDR_OR_SIZE = &HCC
        ERROR_UNIKEY_UNKNOWN_COMMAND = &HCD
        ERROR_UNIKEY_READ_MEMORY = &HCF
        ERROR_UNIKEY_WRITE_MEMORY = &HD0
        ERROR_UNIKEY_RANDOM = &HD1
        ERROR_UNIKEY_SEED = &HD2
        ERROR_UNIKEY_CALCULATE = &HD3
        ERROR_UNIKEY_NEED_OPEN = &HD4
        ERROR_UNIKEY_OPEN_OVERFLOW = &HD5
        ERROR_UNIKEY_NOMORE = &HD6
        ERROR_UNIKEY_UNIKEYNEED_FIND = &HD7
        ERROR_UNIKEY_MODULE = &HD8
        ERROR_UNIKEY_AR_BAD_COMMAND = &HD9
        ERROR_UNIKEY_AR_UNKNOWN_OPCODE = &HDA
        ERROR_UNIKEY_AR_WRON_GBEGIN = &HDB
        ERROR_UNIKEY_AR_WRONG_END = &HDC
        ERROR_UNIKEY_AR_VALUE_OVERFLOW = &HDD
        ERROR_UNIKEY_INVALID_KEY = &HDE
        ERROR_UNIKEY_VERIFY_ADV_PASSWORD = &HDF
        ERROR_UNIKEY_INVALID_KEY_STORE = &HE0
        ERROR_UNIKEY_GENERATE_NEW_PASSWORD = &HE1
        ERROR_UNIKEY_READ_UPDATETAG = &HE2
        ERROR_UNIKEY_WRITE_UPDATETAG = &HE3
        ERROR_UNIKEY_ENCRYPT_FAILED = &HE4
        ERROR_UNIKEY_DECRYPT_FAILED = &HE5
        ERROR_UNIKEY_READ_TIME = &HE6
        ERROR_UNIKEY_WRITE_TIME = &HE7
        ERROR_UNIKEY_WRITE_TIME_MODULE = &HE8
        ERROR_UNIKEY_COMPARE_TIME_MODULE = &HE9
        ERROR_UNIKEY_TIME_MODULE_NOT_NULL = &HEA
        ''' <summary>
        ''' The only code the wrappers treat as a result rather than a failure: an expired time
        ''' module yields 0 days in GetAppValidDuration and False in CheckAppValidDate.
        ''' </summary>
        ERROR_UNIKEY_TIME_MODULE_OVERDUR = &HEB
        ERROR_UNIKEY_ALREADY_LOCKED = &HEC
        ''' <summary>
        ''' The NET_ codes form a lower band from &amp;H64 (100), below the local key codes, which
        ''' start at &amp;HC8 (200).
        ''' </summary>
        NET_UNIEKY_ERROR_BASE = &H64
        NET_UNIKEY_MEMORY_ERROR = &H65
        NET_UNIKEY_SEND_ERROR = &H66
        NET_UNIKEY_RECEIVE_ERROR = &H67
        NET_UNIKEY_MESSAGE_WRONG = &H68
        NET_UNIKEY_SETUP_SOCKET_ERROR = &H69
        NET_UNIKEY_CLIENT_EXSIT = &H6A
        NET_UNIKEY_TOO_MANY_CLIENT = &H6B
        NET_UNIKEY_IN_BLACKLIST = &H6C
        NET_UNIKEY_OUT_WHITELIST = &H6D
        NET_UNIKEY_MESSAGE_CHANGE = &H6E
        NET_UNIKEY_AREADY_START = &H6F
        NET_UNIKEY_SOCKET_INIT_FAILED = &H70
        NET_UNIKEY_SOCKET_BIND_FAILED = &H71
        NET_UNIKEY_SOCKET_LISTEN_FAILED = &H72
        NET_UNIKEY_START_UDP_SERVER_FAILED = &H73
        NET_UNIKEY_TOO_LONG_MESSAGE = &H74
        NET_UNIKEY_NOT_WORKING = &H75
        NET_UNIKEY_DISCARD_BY_SERVER = &H76
    End Enum

    ''' <summary>
    ''' Finds all attached keys, then logs on to them in order and sets Handle and HID from each
    ''' successful logon, throwing at the first failure. AdminLogin selects the vendor logon with
    ''' four password words instead of the user logon with two.
    ''' </summary>
    Private Shared Sub FLH1(Optional AdminLogin As Boolean = False)

        ' cnt first counts the keys found and is then reused as the index of the logon loop, whose
        ' upper bound is CurrDevice.
        Dim cnt, CurrDevice As Integer
        ' 33 slots, indices 0 to 32, give one handle and one return code per found key; each
        ' native call writes into its own slot through the ByRef argument.
        Dim Phandles(32) As Int64
        Dim Retvals(32) As Integer
        Dim Pid1 As UInteger = 2
        Dim Pid2 As UInteger = 3

        ' The password arguments are ByRef, so after the call Pid1 and Pid2 hold whatever the
        ' library wrote back, which need not be 2 and 3.
        Retvals(cnt) = UniKey_Find(Phandles(cnt), Pid2, Pid1)

        ' The logon loop below runs CurrDevice times, and its count is the value the first Find
        ' left in Pid1, not cnt; if that value is 0 the loop body never runs and no Handle is set.
        CurrDevice = Pid1

        ' Stops at the first nonzero return, so cnt ends equal to the number of successful
        ' searches: one Find and two Find_Next successes leave cnt at 3, with Retvals(3) holding
        ' the failing code.
        While (Retvals(cnt) = 0)

            cnt = cnt + 1
            ' Both values are reset before each call because the previous ByRef call may have
            ' overwritten them.
            Pid1 = 2
            Pid2 = 3

            Retvals(cnt) = UniKey_Find_Next(Phandles(cnt), Pid2, Pid1)
        End While

        ' cnt stays 0 only when the first Find failed, and in that case Retvals(0) holds its code.
        If (cnt = 0) Then
            Throw New Exception("Lock not found." & vbCrLf & "Err Code: " & Retvals(0))
        End If

        ' Each pass logs on to one found handle. The first failure throws, so later handles are
        ' not tried, and after several successes Handle and HID describe the last one.
        For cnt = 0 To CurrDevice - 1
            If (AdminLogin) Then
                ' Fixed password words; FLH1, FLH2 and FLH3 all use the same literals.
                Retvals(cnt) = UniKey_Vender_Logon(Phandles(cnt), &H873F, &H376B, &H945B, &HC0C4)
            Else
                Retvals(cnt) = UniKey_User_Logon(Phandles(cnt), &H873F, &H376B)
            End If

            If Retvals(cnt) = 0 Then
                Handle = Phandles(cnt)
                HID = Pid2

                ' The application-ID check runs only when the clock second is between 31 and 59,
                ' so about half of all logons perform it. On a mismatch the session is closed
                ' first, which leaves Handle at -1 when the exception propagates.
                If Now.Second > 30 Then
                    If Not CheckAppID() Then
                        LogOut()
                        Throw New Exception("Lock not found." & vbCrLf & "Err Code: 4000")

                    End If
                End If

                ' When AppVar.ISClient is set, module 62 of the key must be nonzero, as read by
                ' GetNetworkLockState; otherwise the session is closed and code 4100 is raised.
                If AppVar.ISClient Then
                    If Not GetNetworkLockState() Then
                        LogOut()
                        Throw New Exception("Lock not found." & vbCrLf & "Err Code: 4100")

                    End If
                End If


            Else
                ' 107 equals UK_Msg.NET_UNIKEY_TOO_MANY_CLIENT, so this branch puts the resource
                ' text about too many concurrent clients before the code.
                If Retvals(cnt) = 107 Then
                    Throw New Exception(My.Resources.MaxNoConCurrentClientErr & vbCrLf & "Lock not found." & vbCrLf & "Err Code: " & Retvals(cnt))
                Else
                    Throw New Exception("Lock not found." & vbCrLf & "Err Code: " & Retvals(cnt))
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Performs the same steps as FLH1 in the same order and with identical literals. LogIn and
    ''' AdminLogIn choose among the three routines at random, so a change made to one of them has to
    ''' be made to all three for logons to behave the same way.
    ''' </summary>
    Private Shared Sub FLH2(Optional AdminLogin As Boolean = False)

        Dim cnt, CurrDevice As Integer
        Dim Phandles(32) As Int64
        Dim Retvals(32) As Integer
        Dim Pid1 As UInteger = 2
        Dim Pid2 As UInteger = 3

        ' As in FLH1, the value left in Pid1 by this call decides how many logons follow, and the
        ' search loop resets both values before each Find_Next.
        Retvals(cnt) = UniKey_Find(Phandles(cnt), Pid2, Pid1)

        CurrDevice = Pid1

        While (Retvals(cnt) = 0)

            cnt = cnt + 1
            Pid1 = 2
            Pid2 = 3

            Retvals(cnt) = UniKey_Find_Next(Phandles(cnt), Pid2, Pid1)
        End While

        If (cnt = 0) Then
            Throw New Exception("Lock not found." & vbCrLf & "Err Code: " & Retvals(0))
        End If

        ' The first logon that fails ends the routine with an exception; each success overwrites
        ' Handle and HID.
        For cnt = 0 To CurrDevice - 1
            If (AdminLogin) Then
                Retvals(cnt) = UniKey_Vender_Logon(Phandles(cnt), &H873F, &H376B, &H945B, &HC0C4)
            Else
                Retvals(cnt) = UniKey_User_Logon(Phandles(cnt), &H873F, &H376B)
            End If

            If Retvals(cnt) = 0 Then
                Handle = Phandles(cnt)
                HID = Pid2

                ' Same half-minute window as FLH1: the ID check runs only for clock seconds above
                ' 30.
                If Now.Second > 30 Then
                    If Not CheckAppID() Then
                        LogOut()
                        Throw New Exception("Lock not found." & vbCrLf & "Err Code: 4000")

                    End If
                End If

                If AppVar.ISClient Then
                    If Not GetNetworkLockState() Then
                        LogOut()
                        Throw New Exception("Lock not found." & vbCrLf & "Err Code: 4100")

                    End If
                End If


            Else
                If Retvals(cnt) = 107 Then
                    Throw New Exception(My.Resources.MaxNoConCurrentClientErr & vbCrLf & "Lock not found." & vbCrLf & "Err Code: " & Retvals(cnt))
                Else
                    Throw New Exception("Lock not found." & vbCrLf & "Err Code: " & Retvals(cnt))
                End If

            End If
        Next

    End Sub


    ''' <summary>
    ''' Third copy of the search-and-logon sequence, matching FLH1 and FLH2 step for step.
    ''' </summary>
    Private Shared Sub FLH3(Optional AdminLogin As Boolean = False)

        Dim cnt, CurrDevice As Integer
        Dim Phandles(32) As Int64
        Dim Retvals(32) As Integer
        Dim Pid1 As UInteger = 2
        Dim Pid2 As UInteger = 3

        Retvals(cnt) = UniKey_Find(Phandles(cnt), Pid2, Pid1)

        CurrDevice = Pid1

        While (Retvals(cnt) = 0)

            cnt = cnt + 1
            Pid1 = 2
            Pid2 = 3

            Retvals(cnt) = UniKey_Find_Next(Phandles(cnt), Pid2, Pid1)
        End While

        If (cnt = 0) Then
            Throw New Exception("Lock not found." & vbCrLf & "Err Code: " & Retvals(0))
        End If

        ' Same rule as the other two routines: the loop count is the value left in Pid1, and the
        ' first failing logon throws.
        For cnt = 0 To CurrDevice - 1
            If (AdminLogin) Then
                Retvals(cnt) = UniKey_Vender_Logon(Phandles(cnt), &H873F, &H376B, &H945B, &HC0C4)
            Else
                Retvals(cnt) = UniKey_User_Logon(Phandles(cnt), &H873F, &H376B)
            End If

            If Retvals(cnt) = 0 Then
                Handle = Phandles(cnt)
                HID = Pid2

                If Now.Second > 30 Then
                    If Not CheckAppID() Then
                        LogOut()
                        Throw New Exception("Lock not found." & vbCrLf & "Err Code: 4000")

                    End If
                End If

                If AppVar.ISClient Then
                    If Not GetNetworkLockState() Then
                        LogOut()
                        Throw New Exception("Lock not found." & vbCrLf & "Err Code: 4100")

                    End If
                End If


            Else
                ' As in FLH1, code 107 gets the concurrent-client resource text and every other
                ' code gets the plain message.
                If Retvals(cnt) = 107 Then
                    Throw New Exception(My.Resources.MaxNoConCurrentClientErr & vbCrLf & "Lock not found." & vbCrLf & "Err Code: " & Retvals(cnt))
                Else
                    Throw New Exception("Lock not found." & vbCrLf & "Err Code: " & Retvals(cnt))
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes a string as UTF-8 into a fixed-size block of key memory. The handle arrives as a
    ''' parameter rather than from the shared field, although every caller passes the shared Handle.
    ''' </summary>
    Private Shared Sub WriteToMem(Handle As Long, Str As String, MemAddress As UShort, Length As UShort)
        ' The byte count, not the character count, has to fit in Length: ASCII characters take one
        ' byte each, and other characters take two to four.
        Dim MByte() As Byte = System.Text.UTF8Encoding.UTF8.GetBytes(Str)
        ' The buffer is exactly Length bytes and starts zero-filled, so the bytes after the
        ' encoded text are written as zeros; "Hello" in a 10-byte block writes five letters
        ' followed by five zero bytes.
        Dim t(Length - 1) As Byte
        Dim pRetVal As Integer

        For i = 0 To MByte.Length - 1
            t(i) = MByte(i)
        Next

        ' Passing t(0) ByRef gives the library the address of the first byte, and t.Length tells
        ' it how many bytes to write starting at MemAddress.
        pRetVal = UniKey_Write_Memory(Handle, MemAddress, t.Length, t(0))
        If pRetVal <> 0 Then
            Throw New Exception("Lock read error." & Chr(13) & "Err Code: " & pRetVal)

        End If
    End Sub

    ''' <summary>
    ''' Reads Length bytes of key memory at MemAddress through the shared Handle and decodes them as
    ''' UTF-8.
    ''' </summary>
    Private Shared Function ReadFromMem(MemAddress As UShort, Length As UShort) As String

        Dim Mbyte(Length - 1) As Byte
        Dim pRetVal As Integer

        pRetVal = UniKey_Read_Memory(Handle, MemAddress, Mbyte.Length, Mbyte(0))
        If pRetVal <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & pRetVal)
        Else
            ' Trim strips white space at both ends, such as the spaces SetInvoiceDate adds, where
            ' the padded text fills the whole 10-byte field.
            Return System.Text.UTF8Encoding.UTF8.GetString(Mbyte).Trim
        End If
    End Function

    ''' <summary>
    ''' Clears any earlier session and then runs one of the three search-and-logon routines in
    ''' vendor mode.
    ''' </summary>
    Public Shared Sub AdminLogIn()
        Handle = -1
        HID = Nothing

        Randomize()
        ' Rnd returns a value in [0, 1), so 3 * Rnd() + 1 lies in [1, 4) and Int gives 1, 2 or 3;
        ' the Case Else branch is reached only for 3.
        Select Case Int(3 * Rnd() + 1)
            Case 1
                FLH1(True)
            Case 2
                FLH2(True)
            Case Else
                FLH3(True)
        End Select
    End Sub

    ''' <summary>
    ''' Logs off the current handle, then clears Handle and HID before it checks the result, so the
    ''' session state is reset even when the library reports an error.
    ''' </summary>
    Public Shared Sub LogOut()
        Dim Err As Integer = UniKey_Logoff(Handle)
        Handle = -1
        HID = Nothing
        If Err <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If
    End Sub

    ''' <summary>
    ''' User-mode counterpart of AdminLogIn, with the same random choice among the three routines.
    ''' </summary>
    Public Shared Sub LogIn()
        Handle = -1
        HID = Nothing

        Randomize()
        Select Case Int(3 * Rnd() + 1)
            Case 1
                FLH1()
            Case 2
                FLH2()
            Case Else
                FLH3()
        End Select
    End Sub

    ''' <summary>
    ''' Writes the soft ID. SetSoftID makes the same native call, and GetSpecialID reads the value
    ''' back.
    ''' </summary>
    Public Shared Sub SetSpecialID(SpecialID As UInt32)
        Dim Err As Integer = UniKey_Write_SoftID(Handle, SpecialID)
        If Err <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If
    End Sub


    ''' <summary>
    ''' Reads the key's clock only for type code 101; for any other type it returns the PC's current
    ''' date at midnight.
    ''' </summary>
    Public Shared Function GetDateTime() As DateTime
        If GetUnikeyType() <> 101 Then
            Return Today()
        End If

        Dim Err As Integer
        Dim Year As UInteger
        Dim Month As UInteger
        Dim Day, Hour, Minute, Second As UInt16
        Dim dt As DateTime

        ' The key reports the year as an offset from 2000, so 2000 is added below, and SetLockDate
        ' and SetAppValidDate subtract it before writing.
        Err = UniKey_Get_Time(Handle, Year, Month, Day, Hour, Minute, Second)
        If Err <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If

        ' The text is built as year-month-day hour:minute:second and parsed with the en-US
        ' culture, so the result does not depend on the user's regional settings.
        Dim provider As IFormatProvider = New System.Globalization.CultureInfo("en-US", True)
        dt = Convert.ToDateTime((Year + 2000).ToString + "-" + Month.ToString + "-" + Day.ToString + " " + Hour.ToString + ":" + Minute.ToString + ":" + Second.ToString, provider)
        Return dt

    End Function


    ''' <summary>
    ''' Returns the numeric type code of the logged-on key. GetDateTime, SetAppValidDate,
    ''' CheckAppValidDate and SetLockDate branch on the values 101, 102 and 103.
    ''' </summary>
    Public Shared Function GetUnikeyType() As Long
        Dim Err As Integer
        Dim UnikeyType As Long = 0

        Err = UniKey_Get_Type(Handle, UnikeyType)
        If Err <> 0 Then
            Throw New Exception("Lock read error." & Chr(13) & "Err Code: " & Err)
        Else
            Return UnikeyType
        End If
    End Function

    ''' <summary>
    ''' Reads the soft ID written by SetSpecialID or SetSoftID.
    ''' </summary>
    Public Shared Function GetSpecialID() As UInt32
        Dim Err As Integer
        Dim SoftID As UInt32
        Err = UniKey_Read_SoftID(Handle, SoftID)
        If Err <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        Else
            Return SoftID
        End If
    End Function

    ''' <summary>
    ''' Feature flags live in modules offset by 10, so feature 0 is module 10 and feature 5 is
    ''' module 15. The Boolean goes in as the module value, with 0 as the decrease argument.
    ''' </summary>
    Public Shared Sub SetFeatureModule(ModuleNo As LockCls.Feature, Active As Boolean)
        Dim Err As Integer

        Err = UniKey_Set_Module(Handle, ModuleNo + 10, Active, 0)
        If Err <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If
    End Sub


    ''' <summary>
    ''' Reads a contiguous range of feature flags into an array of ModuleEndNo - ModuleStartNo + 1
    ''' entries, where index 0 holds ModuleStartNo.
    ''' </summary>
    Public Shared Function GetFeatureModules(ModuleStartNo As LockCls.Feature, ModuleEndNo As LockCls.Feature) As Boolean()
        Dim Tmp(ModuleEndNo - ModuleStartNo) As Boolean
        Dim Err As Integer
        Dim Pid1 As UInt16 = ModuleStartNo
        Dim Pid2 As UInt16 = ModuleEndNo


        For i = Pid1 To Pid2
            ' Slot i - ModuleStartNo receives the flag from module i + 10: for the range 2 to 4,
            ' modules 12, 13 and 14 fill Tmp(0), Tmp(1) and Tmp(2).
            Err = UniKey_Check_Module(Handle, i + 10, Tmp(i - ModuleStartNo), 0)

            If Err <> 0 Then
                Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
            End If

        Next

        Return Tmp
    End Function

    Public Shared Function GetNetUsers() As UInt16
        Dim Err As Integer
        Dim NetUsers As UInt16
        ' Module 0 holds the network user count that SetNetUsers writes.
        Err = UniKey_Get_Module(Handle, 0, NetUsers)
        If Err <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        Else
            Return NetUsers
        End If

    End Function

    Public Shared Sub SetNetUsers(NetUserCount As UInt16)
        ' A count of 0 is stored as 1, so a count set through this method is never 0.
        If NetUserCount = 0 Then NetUserCount = 1
        Dim Err As Long

        Err = UniKey_Set_Module(Handle, 0, NetUserCount, 0)
        ' For a numeric type, Nothing is the default value 0, so this test is the same as Err <>
        ' 0; the other setters use the same form.
        If Err <> Nothing Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If
    End Sub

    ''' <summary>
    ''' The owner name occupies bytes 8 to 71 and ends exactly where the invoice number at 72
    ''' starts.
    ''' </summary>
    Public Shared Function GetOwnerName() As String
        Dim val As String = ReadFromMem(8, 64)
        Return val
    End Function

    ''' <summary>
    ''' The invoice date is 10 bytes at offset 150, written by SetInvoiceDate.
    ''' </summary>
    Public Shared Function GetInvoiceDate() As String
        Dim val As String = ReadFromMem(150, 10)
        Return val
    End Function

    ''' <summary>
    ''' Parses the 24-byte date text at offset 160 written by SetValidDateForUnikey_Pro. The en-US
    ''' culture reads its "12:00:00 AM" suffix as midnight, and text that is not a date makes
    ''' Convert.ToDateTime throw a FormatException.
    ''' </summary>
    Public Shared Function GetValidDateUnikey_Pro() As DateTime
        Dim val As String = ReadFromMem(160, 24)
        Dim provider As IFormatProvider = New System.Globalization.CultureInfo("en-US", True)
        Return Convert.ToDateTime(val, provider)

    End Function


    ''' <summary>
    ''' The invoice number is 8 bytes at offset 72, between the owner name and the comment.
    ''' </summary>
    Public Shared Function GetInvoiceNo() As String
        Dim val As String = ReadFromMem(72, 8)
        Return val
    End Function

    ''' <summary>
    ''' The comment is 64 bytes at offset 80 and ends at 143, before the invoice date at 150.
    ''' </summary>
    Public Shared Function GetComment() As String
        Dim val As String = ReadFromMem(80, 64)
        Return val
    End Function

    ''' <summary>
    ''' Stores the expiry date as text in key memory; SetAppValidDate uses it for key types 102 and
    ''' 103 in place of time module 1.
    ''' </summary>
    Public Shared Sub SetValidDateForUnikey_Pro(Handle As Long, ValidDate As Date)
        Dim Y As String = ValidDate.Year.ToString
        ' Month and day are zero-padded to two digits, so month 3 becomes "03" and month 11 stays
        ' "11".
        Dim M As String = IIf(ValidDate.Month < 10, "0" & ValidDate.Month.ToString, ValidDate.Month.ToString)
        Dim D As String = IIf(ValidDate.Day < 10, "0" & ValidDate.Day.ToString, ValidDate.Day.ToString)
        ' The text is 22 characters: 10 for the date, a space, 8 for the time, a space and "AM".
        ' In the 24-byte field the last two bytes stay zero.
        Dim S As String = $"{Y}-{M}-{D} 12:00:00 AM"
        WriteToMem(Handle, S, 160, 24)
    End Sub

    ''' <summary>
    ''' Checks that the 16 bytes at key address 4000, once decrypted on the key, equal the identity
    ''' string built from HID.
    ''' </summary>
    Public Shared Function CheckAppID() As Boolean
        Dim Mbyte(15) As Byte
        Dim pRetVal As Integer

        ' Reads into a 16-byte buffer, with the length argument taken from Mbyte.Length.
        pRetVal = UniKey_Read_Memory(Handle, 4000, Mbyte.Length, Mbyte(0))

        If pRetVal <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & pRetVal)
        End If

        ' Decrypts on the key in place over the same buffer, passing 16 as the key number and 1 as
        ' the length argument.
        pRetVal = UniKey_Decrypt(Handle, Mbyte.Length, 1, Mbyte(0))

        If pRetVal <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & pRetVal)
        End If

        ' The expected identity is "Belroro@" followed by HID, cut or padded with X to exactly 16
        ' characters. For HID 12345 that gives "Belroro@12345XXX" (8 + 5 characters, then 3 X),
        ' which must match the 16 decrypted bytes.
        Dim S As String = "Belroro@" & HID
        If S.Length > 16 Then
            S = S.Substring(0, 16)
        End If
        If S.Length < 16 Then
            S = S.PadRight(16, "X")
        End If

        ' Option Compare Text at the top of the file makes this string comparison
        ' case-insensitive, and Trim removes white space at either end of the decrypted text
        ' before the comparison.
        Return S = System.Text.UTF8Encoding.UTF8.GetString(Mbyte).Trim
    End Function
    ''' <summary>
    ''' Runs the key's Calculate3 algorithm from start address 0 with module 1 and accepts the key
    ''' only if all four registers come back equal to fixed constants.
    ''' </summary>
    Public Shared Function CheckCal3() As Boolean
        Dim Err As Integer
        Dim PRA, PRB, PRC, PRD As UInt16

        Err = UniKey_Calculate3(Handle, 0, 1, PRA, PRB, PRC, PRD)


        If Err <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        Else
            ' VB And evaluates all four Boolean comparisons, and the result is True only when
            ' every register matches.
            Return PRA = &H26 And PRB = &HE40 And PRC = 72 And PRD = 96
        End If
    End Function

    ''' <summary>
    ''' Challenges the key's Calculate2 algorithm at start address 50 with one of two module values
    ''' chosen at random, then compares the four registers with the constants expected for that
    ''' choice.
    ''' </summary>
    Public Shared Function CheckCal2() As Boolean
        Dim Err As Integer
        Dim PRA, PRB, PRC, PRD As UInt16
        Dim Pm As UInt16
        Randomize()
        ' R is 1 or 2. Choose returns its R-th argument, so R = 1 selects &HB19A and R = 2 selects
        ' &H5B95.
        Dim R As Integer = Int(2 * Rnd() + 1)
        Pm = Choose(R, &HB19A, &H5B95)

        Err = UniKey_Calculate2(Handle, 50, Pm, PRA, PRB, PRC, PRD)


        If Err <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        Else
            Select Case R
                Case 1
                    Return (PRA = &H6081 And PRB = &H9028 And PRC = &H611D And PRD = &HFC02)
                Case 2
                    Return (PRA = &HA373 And PRB = &HEF4A And PRC = &H4B6D And PRD = &H331)
                Case Else
                    ' The R values produced above never reach this branch; any other value returns
                    ' False.
                    Return False
            End Select
        End If
    End Function

    ''' <summary>
    ''' Checks the key's Calculate1 algorithm with random register inputs and a random module
    ''' number, computing the expected outputs locally from the results of a separate Calculate1
    ''' call.
    ''' </summary>
    Public Shared Function CheckCal1() As Boolean
        Dim Err As Integer
        Dim R1 As UInt16
        Dim R2 As UInt16
        Dim PM As UInt16
        Dim PRA1, PRB1, PRC1, PRD1 As UInt16
        Dim PRD2 As UInt16

        Randomize()
        ' The random inputs lie in 1 to 337, 1 to 457, 1 to 666 and 1 to 431. PRC1 and PRD1 keep
        ' copies of PM and PRD2 because the second native call overwrites PM and PRD2 through
        ' ByRef.
        R1 = Int(337 * Rnd() + 1)
        R2 = Int(457 * Rnd() + 1)
        PM = Int(666 * Rnd() + 1)
        PRC1 = PM
        PRD2 = Int(431 * Rnd() + 1)
        PRD1 = PRD2

        Randomize()
        Dim R As Integer = Int(6 * Rnd() + 1)
        ' R chooses both the module number for the second call and the offset X from this list, so
        ' R = 3 means module 3 and X = 51.
        Dim X As UInt16 = Choose(R, 21, 45, 51, 37, 27, 17)


        ' The first call uses start address 50, module 0 and C and D inputs of 0; its A and B
        ' outputs, PRA1 and PRB1, are the bases of the expected values.
        Err = UniKey_Calculate1(Handle, 50, 0, PRA1, PRB1, 0, 0)

        If Err <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If

        ' The second call overwrites R1, R2, PM and PRD2 with the key's outputs, and only PM and
        ' PRD2 are used afterwards.
        Err = UniKey_Calculate1(Handle, 0, R, R1, R2, PM, PRD2)

        If Err <> 0 Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If

        ' Expected C is (PRA1 + X) + (PM Xor PRD2) and expected D is (PRB1 + X) + (PM Xor PRD2),
        ' both from the input values. With PM = 5 and PRD2 = 3 the XOR is 6, so PRA1 = 10 and X =
        ' 21 require an output C of 37.
        R1 = PRA1 + X
        R2 = PRB1 + X
        PRD1 = PRC1 Xor PRD1
        PRC1 = R1 + PRD1
        PRD1 = R2 + PRD1

        ' Passes only when both computed values equal the outputs the key wrote into PM and PRD2.
        Return PRC1 = PM And PRD1 = PRD2

    End Function

    ''' <summary>
    ''' Writes Values(i) as feature i, which maps array index i to module i + 10; an array of 4
    ''' values sets modules 10 to 13.
    ''' </summary>
    Public Shared Sub WriteModules(Values() As Boolean)
        For i As UInt16 = 0 To Values.Length - 1
            SetFeatureModule(i, Values(i))
        Next

    End Sub


    ''' <summary>
    ''' Sets the expiry according to the key type. Type 101 resets time module 1 to start now and
    ''' end at 23:00 on EndDate, types 102 and 103 store the date as text in memory, and other types
    ''' are left unchanged.
    ''' </summary>
    Public Shared Sub SetAppValidDate(EndDate As DateTime)
        Dim Err As Integer

        If GetUnikeyType() = 101 Then

            ' The three calls run in order: erase, set the start to now, set the end. The first
            ' failure throws and skips the remaining calls.
            Err = UniKey_Erase_Time_Module(Handle, 1)
            If Err <> Nothing Then
                Throw New Exception("Lock read error." & Chr(13) & "Err Code: " & Err)
            End If

            Err = UniKey_Set_Time_Module_Start_Time_Now(Handle, 1)
            If Err <> Nothing Then
                Throw New Exception("Lock read error." & Chr(13) & "Err Code: " & Err)
            End If

            ' The year is passed as an offset from 2000, matching GetDateTime, and hour 23 sets
            ' the end late on the given day.
            Err = UniKey_Set_Time_Module_End_Time(Handle, 1, EndDate.Year - 2000, EndDate.Month, EndDate.Day, 23)
            If Err <> Nothing Then
                Throw New Exception("Lock read error." & Chr(13) & "Err Code: " & Err)
            End If
        ElseIf GetUnikeyType() = 102 Then
            SetValidDateForUnikey_Pro(Handle, EndDate)
        ElseIf GetUnikeyType() = 103 Then
            SetValidDateForUnikey_Pro(Handle, EndDate)
        End If

    End Sub

    ''' <summary>
    ''' Returns the whole days left on time module 1, or 0 once the key reports
    ''' ERROR_UNIKEY_TIME_MODULE_OVERDUR; the remaining hours in RH are not part of the result.
    ''' </summary>
    Public Shared Function GetAppValidDuration() As Integer
        Dim Err As Integer
        Dim RD As UInt32
        Dim RH As UInt32

        Err = UniKey_Check_Time_Module_Now(Handle, 1, RD, RH)

        If Err = UK_Msg.ERROR_UNIKEY_TIME_MODULE_OVERDUR Then
            Return 0
        End If
        If Err <> Nothing Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If
        Return RD
    End Function

    ''' <summary>
    ''' For type 101 it asks the key whether time module 1 has run out; for any other type it
    ''' compares the date stored in memory with today.
    ''' </summary>
    Public Shared Function CheckAppValidDate() As Boolean
        Dim Err As Integer

        If GetUnikeyType() = 101 Then
            Err = UniKey_Check_Time_Module_Now(Handle, 1, Nothing, Nothing)

            If Err = UK_Msg.ERROR_UNIKEY_TIME_MODULE_OVERDUR Then
                Return False
            ElseIf Err <> Nothing Then
                Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
            End If
            Return True

        Else
            ' A date written by SetValidDateForUnikey_Pro parses to midnight, and so does Today(),
            ' so the result stays True through the whole expiry day and turns False on the next
            ' day.
            If GetValidDateUnikey_Pro() < Today() Then
                Return False
            Else
                Return True
            End If

        End If


    End Function


    ''' <summary>
    ''' Module 5 takes 0 for UnActive and 1 for FullActive, while FullActiveUniqueID sets only
    ''' module 6; the other two cases leave module 6 as it was. A LockState outside these three
    ''' writes nothing and returns normally.
    ''' </summary>
    Public Shared Sub SetLockStatus(LockState As LockCls.LockStatus)
        Dim Err As Long

        Select Case LockState
            Case LockCls.LockStatus.UnActive
                Err = UniKey_Set_Module(Handle, 5, 0, 0)
            Case LockCls.LockStatus.FullActive
                Err = UniKey_Set_Module(Handle, 5, 1, 0)
            Case LockCls.LockStatus.FullActiveUniqueID
                Err = UniKey_Set_Module(Handle, 6, 1, 0)
        End Select

        If Err <> Nothing Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If
    End Sub

    Public Shared Sub SetLockDateStatus(LockState As LockCls.LockDateStatus)
        Dim Err As Long

        ' Module 9 holds the numeric value of the LockDateStatus enum member.
        Err = UniKey_Set_Module(Handle, 9, LockState, 0)

        If Err <> Nothing Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If
    End Sub

    ''' <summary>
    ''' Reads module 9 and casts it to LockDateStatus; a value with no matching enum member is
    ''' returned as its number.
    ''' </summary>
    Public Shared Function GetLockDateStatus() As LockCls.LockDateStatus
        Dim Err As Long
        Dim LockState As UInt16

        Err = UniKey_Get_Module(Handle, 9, LockState)

        If Err <> Nothing Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If
        Return CType(LockState, LockCls.LockDateStatus)

    End Function

    ''' <summary>
    ''' Unlike the other readers, throws the resource message when no session exists, that is, when
    ''' Handle is still -1.
    ''' </summary>
    Public Shared Function GetLockStatus() As LockCls.LockStatus
        If Handle = -1 Then
            Throw New Exception(My.Resources.LockNotFoundMsg)
        End If

        Dim Err As Long
        Dim LockState As UInt16

        Err = UniKey_Get_Module(Handle, 5, LockState)

        If Err <> Nothing Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If

        ' Module 6 is read only when module 5 is nonzero, so FullActiveUniqueID is reported only
        ' when both modules are set; with module 5 at 0 the result is UnActive whatever module 6
        ' holds.
        If LockState > 0 Then
            Err = UniKey_Get_Module(Handle, 6, LockState)
            If LockState > 0 Then
                Return LockCls.LockStatus.FullActiveUniqueID
            Else
                Return LockCls.LockStatus.FullActive
            End If

        Else
            Return LockCls.LockStatus.UnActive
        End If

    End Function


    ''' <summary>
    ''' Returns the value of module 63, the same module that ExpCounterDecrease passes to the key's
    ''' decrease call.
    ''' </summary>
    Public Shared Function CheckLockExpairCounter() As Integer
        Dim Err As Long
        Dim Counter As UInt16

        Err = UniKey_Get_Module(Handle, 63, Counter)

        If Err <> Nothing Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If

        Return Counter

    End Function


    Public Shared Sub ExpCounterDecrease()
        Dim Err As Long

        ' Module 63 is the counter that CheckLockExpairCounter reads.
        Err = UniKey_Module_Decrase(Handle, 63)

        If Err <> Nothing Then
            Throw New Exception("Lock read error." & vbCrLf & "Err Code: " & Err)
        End If
    End Sub


    ''' <summary>
    ''' Sets module 62 to 1 or 0 with a decrease argument of 1; GetNetworkLockState and the logon
    ''' routines read the value back.
    ''' </summary>
    Public Shared Sub SetNetworkLock(IsNetworkLock As Boolean)
        Dim Err As Long

        Err = UniKey_Set_Module(Handle, 62, IIf(IsNetworkLock, 1, 0), 1)

        If Err <> Nothing Then
            Throw New Exception("Lock read error." & Chr(13) & "Err Code: " & Err)
        End If
    End Sub

    ''' <summary>
    ''' Any nonzero value in module 62 counts as set.
    ''' </summary>
    Public Shared Function GetNetworkLockState() As Boolean
        Dim Err As Long
        Dim S As UInt16

        Err = UniKey_Get_Module(Handle, 62, S)
        Return S > 0
    End Function

    ''' <summary>
    ''' Sets the key's clock only for type 101, taking the date from NewDate and the time of day
    ''' from the PC clock at the moment of the call.
    ''' </summary>
    Public Shared Sub SetLockDate(NewDate As Date)

        If GetUnikeyType() <> 101 Then
            Return
        End If

        Dim Err As Integer
        Dim Year As UInteger = NewDate.Year
        Dim Month As UInteger = NewDate.Month
        Dim Day As UInt16 = NewDate.Day
        Dim Hour As UInt16 = Now.Hour
        Dim Minute As UInt16 = Now.Minute
        Dim Second As UInt16 = Now.Second

        Err = UniKey_Set_Time(Handle, Year - 2000, Month, Day, Hour, Minute, Second)
        If Err <> Nothing Then
            Throw New Exception("Lock read error." & Chr(13) & "Err Code: " & Err)
        End If

    End Sub

    ''' <summary>
    ''' Makes the same native call as SetSpecialID.
    ''' </summary>
    Public Shared Sub SetSoftID(SoftID As UInt32)
        Dim Err As Integer
        Err = UniKey_Write_SoftID(Handle, SoftID)
        If Err <> Nothing Then
            Throw New Exception("Lock read error." & Chr(13) & "Err Code: " & Err)
        End If
    End Sub
    ''' <summary>
    ''' Pads or cuts the text to 32 characters and writes it into the 64-byte comment block, so the
    ''' encoded text fills the start of the block and zero bytes fill the rest. A 40-character
    ''' comment is cut to 31 characters and then padded with one space to 32.
    ''' </summary>
    Public Shared Sub SetComment(Comment As String)
        If Comment.Length > 32 Then
            Comment = Comment.Substring(0, 31)
        End If
        If Comment.Length < 32 Then
            Comment = Comment.PadRight(32, " ")
        End If
        WriteToMem(Handle, Comment, 80, 64)


    End Sub

    ''' <summary>
    ''' Makes the text exactly 10 characters, the size of its memory field, so a 6-character value
    ''' gets four trailing spaces and a longer one loses everything after the tenth character.
    ''' </summary>
    Public Shared Sub SetInvoiceDate(InvoiceDate As String)
        If InvoiceDate.Length > 10 Then
            InvoiceDate = InvoiceDate.Substring(0, 10)
        End If
        If InvoiceDate.Length < 10 Then
            InvoiceDate = InvoiceDate.PadRight(10, " ")
        End If
        WriteToMem(Handle, InvoiceDate, 150, 10)
    End Sub


    ''' <summary>
    ''' Uses the same scheme with the 8-character field at offset 72, so "A12" is written followed
    ''' by five spaces.
    ''' </summary>
    Public Shared Sub SetInvoiceNo(InvoiceDate As String)
        If InvoiceDate.Length > 8 Then
            InvoiceDate = InvoiceDate.Substring(0, 8)
        End If
        If InvoiceDate.Length < 8 Then
            InvoiceDate = InvoiceDate.PadRight(8, " ")
        End If
        WriteToMem(Handle, InvoiceDate, 72, 8)
    End Sub

    ''' <summary>
    ''' Uses the same scheme as SetComment: text longer than 32 characters is cut to 31, then padded
    ''' to 32 and written into the 64-byte field at offset 8.
    ''' </summary>
    Public Shared Sub SetOwnerName(OwnerName As String)
        If OwnerName.Length > 32 Then
            OwnerName = OwnerName.Substring(0, 31)
        End If
        If OwnerName.Length < 32 Then
            OwnerName = OwnerName.PadRight(32, " ")
        End If
        WriteToMem(Handle, OwnerName, 8, 64)
    End Sub

End Class
