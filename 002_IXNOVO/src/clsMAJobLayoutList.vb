' Loads lookup lists from SQL Server into BindingList collections that can be data-bound: general
' departments from MAGeneralDepartments, and job layouts not marked deleted from MALayouts. Each
' constructor opens its own connection, reads every matching row into a new item, and closes the
' connection before returning. Each item receives the same connection string. A list therefore
' holds no open database resources once it is built. Errors are caught inside the constructor and
' shown in an XtraMessageBox rather than thrown. The job layout list can also rewrite each
' layout's Incharged value between the PositionPolish and PositionEnglish forms from a position
' list, saving each layout it changes.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Public Class clsMAGeneralDepartmentList
    Inherits BindingList(Of clsMAGeneralDepartment)
    Implements IDisposable
    ''' <summary>
    ''' Loads every department, sorted by title ascending. With an empty connection string nothing
    ''' is queried and the list stays empty.
    ''' </summary>
    Sub New(ByVal VesselsConnectionString As String)
        If VesselsConnectionString <> "" Then
            Dim VesselsConnection As New SqlConnection(VesselsConnectionString)
            Dim SQLCMD As String = "SELECT * FROM MAGeneralDepartments ORDER BY MAG_GeneralDepartmentTitle ASC"
            Dim VesselsCommand As New SqlCommand(SQLCMD, VesselsConnection)
            Try
                VesselsConnection.Open()
                Dim VesselsReader As SqlDataReader = VesselsCommand.ExecuteReader
                Do While VesselsReader.Read
                    ' Each item is given the connection string so it can reach the database by
                    ' itself later. Text columns are copied through ToString.
                    Dim Reportclass As New clsMAGeneralDepartment(VesselsConnectionString)
                    Reportclass.ItemStamp = VesselsReader.Item("MAG_ItemStamp").ToString
                    Reportclass.GeneralDepartmentTitle = VesselsReader.Item("MAG_GeneralDepartmentTitle").ToString
                    Reportclass.GeneralDepartmentLeter = VesselsReader.Item("MAG_GeneralDepartmentLeter").ToString
                    Reportclass.CompanyDepartment = VesselsReader.Item("MAG_CompanyDepartment").ToString
                    Reportclass.GeneralDepartmentDescription = VesselsReader.Item("MAG_GeneralDepartmentDescription").ToString
                    Me.Add(Reportclass)
                Loop
                VesselsReader.Close()
                VesselsConnection.Close()
            Catch ex As Exception
                ' The connection is closed here as well, so a failed read does not leave it open.
                ' The exception goes no further than the message box, so the caller still gets a
                ' list, holding only the rows added before the failure.
                VesselsConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMAGeneralDepartmentList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same load as the single-argument constructor, limited to rows whose MAG_CompanyDepartment
    ''' equals CompanyDepartment. The value is passed as a SQL parameter, not joined into the
    ''' command text.
    ''' </summary>
    Sub New(ByVal CompanyDepartment As String, ByVal VesselsConnectionString As String)
        If VesselsConnectionString <> "" Then
            Dim VesselsConnection As New SqlConnection(VesselsConnectionString)
            Dim SQLCMD As String = "SELECT * FROM MAGeneralDepartments WHERE MAG_CompanyDepartment=@MAG_CompanyDepartment ORDER BY MAG_GeneralDepartmentTitle ASC"
            Dim VesselsCommand As New SqlCommand(SQLCMD, VesselsConnection)
            VesselsCommand.Parameters.AddWithValue("@MAG_CompanyDepartment", CompanyDepartment)
            Try
                VesselsConnection.Open()
                Dim VesselsReader As SqlDataReader = VesselsCommand.ExecuteReader
                Do While VesselsReader.Read
                    Dim Reportclass As New clsMAGeneralDepartment(VesselsConnectionString)
                    Reportclass.ItemStamp = VesselsReader.Item("MAG_ItemStamp").ToString
                    Reportclass.GeneralDepartmentTitle = VesselsReader.Item("MAG_GeneralDepartmentTitle").ToString
                    Reportclass.GeneralDepartmentLeter = VesselsReader.Item("MAG_GeneralDepartmentLeter").ToString
                    Reportclass.CompanyDepartment = VesselsReader.Item("MAG_CompanyDepartment").ToString
                    Reportclass.GeneralDepartmentDescription = VesselsReader.Item("MAG_GeneralDepartmentDescription").ToString
                    Me.Add(Reportclass)
                Loop
                VesselsReader.Close()
                VesselsConnection.Close()
            Catch ex As Exception
                VesselsConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMAGeneralDepartmentList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Answers from the database, not from the items in this list, so the result does not depend on
    ''' which constructor filled the instance. It is True when at least one row matches the title or
    ''' the letter, and either match alone is enough: a wrong title with a known letter still
    ''' returns True. An empty connection string or a caught error returns False.
    ''' </summary>
    Public Function IsGeneralDepartment(ByVal DepartmentName As String, ByVal DepartmentLetter As String, ByVal VesselsConnectionString As String) As Boolean
        Dim sConnectionString As String = VesselsConnectionString
        Dim bIsGeneralDepartment As Boolean = False
        If sConnectionString <> "" Then
            Dim VesselsConnection As New SqlConnection(sConnectionString)
            Dim SQLCMD As String = "SELECT * FROM MAGeneralDepartments WHERE MAG_GeneralDepartmentTitle=@MAG_GeneralDepartmentTitle OR MAG_GeneralDepartmentLeter=@MAG_GeneralDepartmentLeter"
            Dim VesselsCommand As New SqlCommand(SQLCMD, VesselsConnection)
            VesselsCommand.Parameters.AddWithValue("@MAG_GeneralDepartmentTitle", DepartmentName)
            VesselsCommand.Parameters.AddWithValue("@MAG_GeneralDepartmentLeter", DepartmentLetter)
            Try
                VesselsConnection.Open()
                Dim VesselsReader As SqlDataReader = VesselsCommand.ExecuteReader
                ' Every row is read, but each one only sets the flag, so the number of matches
                ' makes no difference.
                Do While VesselsReader.Read
                    bIsGeneralDepartment = True
                Loop
                VesselsReader.Close()
                VesselsConnection.Close()
            Catch ex As Exception
                VesselsConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMAGeneralDepartmentList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Return bIsGeneralDepartment
    End Function
#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls
    ''' <summary>
    ''' No connection is held between calls, so disposing only records that it happened. The flag
    ''' keeps repeated calls harmless.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
Public Class clsMAJobLayoutList
    Inherits BindingList(Of clsMAJobLayout)
    Implements IDisposable
    ''' <summary>
    ''' Loads all layouts whose MAY_IsDeleted column equals 'False', sorted by code name ascending.
    ''' An empty connection string leaves the list empty.
    ''' </summary>
    Sub New(ByVal DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" Then
            Dim DatabaseConnection As New SqlConnection(DatabaseConnectionString)
            Dim SQLCMD As String = "SELECT * FROM MALayouts WHERE MAY_IsDeleted='False' ORDER BY MAY_LayoutCodeName ASC"
            Dim DatabaseCommand As New SqlCommand(SQLCMD, DatabaseConnection)
            Try
                DatabaseConnection.Open()
                Dim DatabaseReader As SqlDataReader = DatabaseCommand.ExecuteReader
                Do While DatabaseReader.Read
                    ' Fields assigned without ToString take the raw column object and rely on
                    ' Visual Basic's implicit conversion to the property's type.
                    Dim MAJobLayout As New clsMAJobLayout(DatabaseConnectionString)
                    MAJobLayout.ItemStamp = DatabaseReader.Item("MAY_ItemStamp").ToString
                    MAJobLayout.IsDeleted = DatabaseReader.Item("MAY_IsDeleted")
                    MAJobLayout.Count = DatabaseReader.Item("MAY_Count")
                    MAJobLayout.LayoutCodeName = DatabaseReader.Item("MAY_LayoutCodeName").ToString
                    MAJobLayout.LayoutTitle = DatabaseReader.Item("MAY_LayoutTitle").ToString
                    MAJobLayout.Description = DatabaseReader.Item("MAY_Description").ToString
                    MAJobLayout.Department = DatabaseReader.Item("MAY_Department").ToString
                    MAJobLayout.Incharged = DatabaseReader.Item("MAY_Incharged").ToString
                    MAJobLayout.PeriodType = DatabaseReader.Item("MAY_PeriodType").ToString
                    MAJobLayout.Period = DatabaseReader.Item("MAY_Period")
                    MAJobLayout.RunHoursAlert = DatabaseReader.Item("MAY_RunHoursAlert")
                    MAJobLayout.AdvancedReportItemStamp = DatabaseReader.Item("MAY_AdvancedReportItemStamp").ToString
                    MAJobLayout.APNCode = DatabaseReader.Item("MAY_APNCode").ToString
                    MAJobLayout.IsDueWindow = DatabaseReader.Item("MAY_IsDueWindow")
                    MAJobLayout.DueWindowType = DatabaseReader.Item("MAY_DueWindowType").ToString
                    MAJobLayout.DueWindowValue = DatabaseReader.Item("MAY_DueWindowValue")
                    ' Called only after every field, AdvancedReportItemStamp included, has been
                    ' assigned, and before Add. The item is therefore complete when the
                    ' BindingList raises its change notification.
                    MAJobLayout.GetAdvancedReportDataByItemStamp()
                    Me.Add(MAJobLayout)
                Loop
                DatabaseReader.Close()
                DatabaseConnection.Close()
            Catch ex As Exception
                DatabaseConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMAJobLayoutList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' JobType selects a code-name prefix matched with LIKE. For example, "Overhaul" appends LIKE
    ''' 'O%', so only code names starting with O are returned. Any JobType not listed in the Select
    ''' Case, including an empty string, leaves layoutadd empty and returns every non-deleted
    ''' layout.
    ''' </summary>
    Sub New(ByVal JobType As String, ByVal DatabaseConnectionString As String)
        Dim SQLCMD As String = "SELECT * FROM MALayouts WHERE MAY_IsDeleted='False'"
        Dim layoutadd As String = ""
        If DatabaseConnectionString <> "" Then
            ' The prefixes are fixed literals chosen here, so the JobType text itself never
            ' reaches the SQL command.
            Select Case JobType
                Case "Automation"
                    layoutadd = " AND MAY_LayoutCodeName LIKE 'A%'"
                Case "Checking"
                    layoutadd = " AND MAY_LayoutCodeName LIKE 'C%'"
                Case "Inspection"
                    layoutadd = " AND MAY_LayoutCodeName LIKE 'I%'"
                Case "Megatest"
                    layoutadd = " AND MAY_LayoutCodeName LIKE 'M%'"
                Case "Overhaul"
                    layoutadd = " AND MAY_LayoutCodeName LIKE 'O%'"
                Case "Renewal"
                    layoutadd = " AND MAY_LayoutCodeName LIKE 'R%'"
                Case "Training"
                    layoutadd = " AND MAY_LayoutCodeName LIKE 'T%'"
                Case "Survey"
                    layoutadd = " AND MAY_LayoutCodeName LIKE 'S%'"
            End Select
            Dim DatabaseConnection As New SqlConnection(DatabaseConnectionString)
            ' The prefix filter has to extend the WHERE clause before ORDER BY, which is why the
            ' three pieces are joined in this order.
            Dim SQLCMD00 As String = SQLCMD + layoutadd + " ORDER BY MAY_LayoutCodeName ASC"
            Dim DatabaseCommand As New SqlCommand(SQLCMD00, DatabaseConnection)
            Try
                DatabaseConnection.Open()
                Dim DatabaseReader As SqlDataReader = DatabaseCommand.ExecuteReader
                Do While DatabaseReader.Read
                    Dim MAJobLayout As New clsMAJobLayout(DatabaseConnectionString)
                    MAJobLayout.ItemStamp = DatabaseReader.Item("MAY_ItemStamp").ToString
                    MAJobLayout.IsDeleted = DatabaseReader.Item("MAY_IsDeleted")
                    MAJobLayout.Count = DatabaseReader.Item("MAY_Count")
                    MAJobLayout.LayoutCodeName = DatabaseReader.Item("MAY_LayoutCodeName").ToString
                    MAJobLayout.LayoutTitle = DatabaseReader.Item("MAY_LayoutTitle").ToString
                    MAJobLayout.Description = DatabaseReader.Item("MAY_Description").ToString
                    MAJobLayout.Department = DatabaseReader.Item("MAY_Department").ToString
                    MAJobLayout.Incharged = DatabaseReader.Item("MAY_Incharged").ToString
                    MAJobLayout.PeriodType = DatabaseReader.Item("MAY_PeriodType").ToString
                    MAJobLayout.Period = DatabaseReader.Item("MAY_Period")
                    MAJobLayout.RunHoursAlert = DatabaseReader.Item("MAY_RunHoursAlert")
                    MAJobLayout.AdvancedReportItemStamp = DatabaseReader.Item("MAY_AdvancedReportItemStamp").ToString
                    MAJobLayout.APNCode = DatabaseReader.Item("MAY_APNCode").ToString
                    MAJobLayout.IsDueWindow = DatabaseReader.Item("MAY_IsDueWindow")
                    MAJobLayout.DueWindowType = DatabaseReader.Item("MAY_DueWindowType").ToString
                    MAJobLayout.DueWindowValue = DatabaseReader.Item("MAY_DueWindowValue")
                    MAJobLayout.GetAdvancedReportDataByItemStamp()
                    Me.Add(MAJobLayout)
                Loop
                DatabaseReader.Close()
                DatabaseConnection.Close()
            Catch ex As Exception
                DatabaseConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsMAJobLayoutList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Replaces each layout's Incharged value with the PositionEnglish of the first position whose
    ''' PositionPolish equals it exactly, then saves that layout at once through UpdateEditNoExport.
    ''' Layouts with no match keep their value and are not saved. A fresh position list is loaded
    ''' from the database on every call.
    ''' </summary>
    Public Sub ConvertInchargedToENG(ByVal VesselsConnectionString As String)
        Dim PositionsList = New clsPositionList(VesselsConnectionString)
        For i = 0 To Me.Count - 1
            For j = 0 To PositionsList.Count - 1
                If Me(i).Incharged = PositionsList(j).PositionPolish Then
                    Me(i).Incharged = PositionsList(j).PositionEnglish
                    Me(i).UpdateEditNoExport(False, "")
                    ' Stops at the first matching position, so each layout is changed and saved at
                    ' most once per call. Without this, the inner loop would keep comparing
                    ' against the new English value, and a later position whose Polish text equals
                    ' it could rewrite the layout again.
                    Exit For
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Mirror of ConvertInchargedToENG: matches on PositionEnglish and writes PositionPolish, with
    ''' the same first-match rule and one save per changed layout.
    ''' </summary>
    Public Sub ConvertInchargedToPOL(ByVal VesselsConnectionString As String)
        Dim PositionsList = New clsPositionList(VesselsConnectionString)
        For i = 0 To Me.Count - 1
            For j = 0 To PositionsList.Count - 1
                If Me(i).Incharged = PositionsList(j).PositionEnglish Then
                    Me(i).Incharged = PositionsList(j).PositionPolish
                    Me(i).UpdateEditNoExport(False, "")
                    Exit For
                End If
            Next
        Next
    End Sub
#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls
    ''' <summary>
    ''' As in the department list, nothing is held to release, so only the flag is set.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
