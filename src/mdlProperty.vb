' Shared settings: the database path under the program folder and the current data mode.
Imports System
Imports System.Windows.Forms
Module mdlProperty
    Public MDB_FILE As String = Application.StartupPath & "/data/data.mdb"
    Public Data_Mode As Mode_Name
    Public Enum Mode_Name
        食材
        料理
        組合せ
    End Enum
End Module
