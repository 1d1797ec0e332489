''' <summary>
''' Settings of a project that the options store as numbers.
''' </summary>
Public Class ProjectSettings

    ''' <summary>
    ''' Where the protocol goes, as frmOptions' cbZpusobUkl.SelectedIndex: DATA_FOLDER into the
    ''' project's data folder with the graphs and data, PROJECT_FOLDER into the working folder (only
    ''' graphs and data go to the data folder), DB nowhere (nothing is saved to files).
    ''' </summary>
    Public Enum ZPUSOB_UKLADANI
        DATA_FOLDER = 0
        PROJECT_FOLDER = 1
        DB = 2
    End Enum

End Class
