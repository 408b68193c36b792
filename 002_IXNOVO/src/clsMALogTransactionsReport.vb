Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
''' <summary>
''' Report rows of stock transactions, one entry per part number. Each entry is built from the
''' shared user list and date range.
''' </summary>
Public Class clsMALogTransactionsReport
    Inherits BindingList(Of clsMALogTransactionItemList)
    Implements IDisposable

    ''' <summary>
    ''' When PartsForComponent is set, SelectedPartsList is ignored, and an empty ComponentNumber
    ''' gives an empty report. Otherwise SelectedPartsList is used as the part list itself, so a
    ''' Nothing list throws at Count.
    ''' </summary>
    Public Sub New(ByVal PartsForComponent As Boolean, ByVal WithSubcomponents As Boolean, ByVal ComponentNumber As String, ByVal SelectedPartsList As ArrayList, ByVal UsersList As ArrayList, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal Language As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)


        Dim SubcomponentsList As New clsMAComponentList()
        Dim ChildComponentList As New clsMAComponentList()
        Dim PartsList As New ArrayList()

        If PartsForComponent = True Then

            If ComponentNumber <> "" Then
                'Create the ChildComponentList, then get the parts for the component
                ChildComponentList = New clsMAComponentList(False, ComponentNumber, DatabaseConnectionString, VesselsConnectionString, Language)
                For i = 0 To ChildComponentList.Count - 1
                    ' The ComponentNumber of each child item is what is used as the part number.
                    PartsList.Add(ChildComponentList(i).ComponentNumber)
                Next i

                ' Parts of subcomponents are added after the component's own parts, in
                ' subcomponent order. There is no duplicate check, so a part listed under several
                ' of them gets one report row for each.
                If WithSubcomponents = True Then
                    SubcomponentsList = New clsMAComponentList(ComponentNumber, DatabaseConnectionString, VesselsConnectionString, Language, True, False) 'Get the subcomponents for the selected component
                    For i = 0 To SubcomponentsList.Count - 1
                        ' Replaces ChildComponentList on each pass. Its earlier contents are
                        ' already copied into PartsList.
                        ChildComponentList = New clsMAComponentList(False, SubcomponentsList(i).ComponentNumber, DatabaseConnectionString, VesselsConnectionString, Language) 'Get the parts for the subcomponent
                        For j = 0 To ChildComponentList.Count - 1
                            PartsList.Add(ChildComponentList(j).ComponentNumber) 'Add The part To the list
                        Next j
                    Next i
                End If
            End If
        Else
            'Use the Selected Parts List coming from the form


            PartsList = SelectedPartsList
        End If


        'Herein begins the interation where a row is added in the report for each part 
        For i = 0 To PartsList.Count - 1

            ' Every entry gets the same users, dates and language; only the part number changes.
            Dim newListItem As New clsMALogTransactionItemList(PartsList(i).ToString, UsersList, DateFrom, DateTo, Language, DatabaseConnectionString, VesselsConnectionString)
            Me.Add(newListItem)
        Next

    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean = False ' To detect redundant calls

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
