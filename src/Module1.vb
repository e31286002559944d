Imports Microsoft.Win32
Imports Microsoft.VisualBasic

Module Module1

    Public strMsgTitle As String = " BrainFusion Ver.2.0"

    ''' <summary>
    ''' SetInitialize neither resets nor writes strSavePath, intWMPStatus or strTmpWav, so they keep
    ''' their current values across a call to it.
    ''' </summary>
    Public strSavePath As String
    Public intWMPStatus As Integer

    ''' <summary>
    ''' Declared with upper bound 100, so the array holds 101 entries, indexes 0 through 100.
    ''' </summary>
    Public strTmpWav(100) As String
    ''' <summary>
    ''' The settings come in groups numbered 1, 2, 3 and 5, and the repeat group has no 5.
    ''' SetInitialize gives every member of each group the same default in memory and in the
    ''' registry.
    ''' </summary>
    Public intAutoPlay1 As Integer
    Public intAutoPlay2 As Integer
    Public intAutoPlay3 As Integer
    Public intAutoPlay5 As Integer
    Public sglSpeed1 As Single
    Public sglSpeed2 As Single
    Public sglSpeed3 As Single
    Public sglSpeed5 As Single
    Public intRepeat1 As Integer
    Public intRepeat2 As Integer
    Public intRepeat3 As Integer

    Public intBalance1 As Integer
    Public intBalance2 As Integer
    Public intBalance3 As Integer
    Public intBalance5 As Integer

    Public intPlayAll As Integer
    Public intStopAll As Integer
    Public intAutoStop As Integer
    Public strPlayFile1 As String
    Public strPlayFile2 As String
    Public strPlayFile3 As String
    Public strRecordFile As String
    ''' <summary>
    ''' SetInitialize does not reset intWavCnt, blnPreStop, strListFolder, blnPlay5, intSelIndex or
    ''' blnFocus, while intDispList is reset to 0 and saved.
    ''' </summary>
    Public intWavCnt As Integer
    Public blnPreStop As Boolean
    Public intDispList As Integer
    Public strListFolder As String
    Public blnPlay5 As Boolean
    Public intSelIndex As Integer
    Public blnFocus As Boolean
    'レジストリ初期化
    Public Sub SetInitialize()
        ' One key handle is used for every write below and is released only by the final Close.
        Dim objKey As RegistryKey

        ' 各設定の初期化
        intAutoPlay1 = 0
        intAutoPlay2 = 0
        intAutoPlay3 = 0
        intAutoPlay5 = 0
        ' Speeds default to 1, while autoplay, repeat and balance default to 0.
        sglSpeed1 = 1
        sglSpeed2 = 1
        sglSpeed3 = 1
        sglSpeed5 = 1
        intRepeat1 = 0
        intRepeat2 = 0
        intRepeat3 = 0
        ' Play all and stop all are the only settings that default to 1.
        intPlayAll = 1
        intStopAll = 1
        intAutoStop = 0
        intBalance1 = 0
        intBalance2 = 0
        intBalance3 = 0
        intBalance5 = 0
        strPlayFile1 = ""
        strPlayFile2 = ""
        strPlayFile3 = ""
        strRecordFile = ""
        intDispList = 0

        'レジストリへの書込
        objKey = Registry.CurrentUser.CreateSubKey("Software\BelviZo\MSR")
        ' CreateSubKey under HKEY_CURRENT_USER opens the key if it exists or creates it, writable,
        ' so these defaults overwrite the current user's stored values. Each value name is the
        ' same as the field it mirrors.
        Call objKey.SetValue("intAutoPlay1", 0)
        Call objKey.SetValue("intAutoPlay2", 0)
        Call objKey.SetValue("intAutoPlay3", 0)
        Call objKey.SetValue("intAutoPlay5", 0)
        ' The literal 1.0 is a Double, which SetValue stores as a string value, while the integer
        ' defaults become DWORD values.
        Call objKey.SetValue("sglSpeed1", 1.0)
        Call objKey.SetValue("sglSpeed2", 1.0)
        Call objKey.SetValue("sglSpeed3", 1.0)
        Call objKey.SetValue("sglSpeed5", 1.0)
        Call objKey.SetValue("intRepeat1", 0)
        Call objKey.SetValue("intRepeat2", 0)
        Call objKey.SetValue("intRepeat3", 0)
        Call objKey.SetValue("intPlayAll", 1)
        Call objKey.SetValue("intStopAll", 1)
        Call objKey.SetValue("intAutoStop", 0)
        Call objKey.SetValue("intBalance1", 0)
        Call objKey.SetValue("intBalance2", 0)
        Call objKey.SetValue("intBalance3", 0)
        Call objKey.SetValue("intBalance5", 0)
        Call objKey.SetValue("strPlayFile1", "")
        Call objKey.SetValue("strPlayFile2", "")
        Call objKey.SetValue("strPlayFile3", "")
        Call objKey.SetValue("strRecordFile", "")
        Call objKey.SetValue("intDispList", 0)
        ' Closing the key releases the handle after all the values are written.
        objKey.Close()

    End Sub

End Module
