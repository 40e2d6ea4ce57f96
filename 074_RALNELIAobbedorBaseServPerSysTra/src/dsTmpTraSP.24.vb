Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Xml.Serialization

Partial Public Class dsTmpTraSP
    Inherits DataSetBase

    Partial Public Class X813RNDataTable
        Inherits DataTableBase

        Implements System.Collections.IEnumerable

#Region " Column Accessors "

        Public ReadOnly Property X813_DB7502024TCOColumn() As DataColumn
            Get
                Return dcX813_DB7502024TCO
            End Get
        End Property
        Public ReadOnly Property X813_FLAGColumn() As DataColumn
            Get
                Return dcX813_FLAG
            End Get
        End Property
        Public ReadOnly Property X813_ChiaveColumn() As DataColumn
            Get
                Return dcX813_Chiave
            End Get
        End Property
        Public ReadOnly Property X813_CodFisColumn() As DataColumn
            Get
                Return dcX813_CodFis
            End Get
        End Property
        Public ReadOnly Property X813_SubInsColumn() As DataColumn
            Get
                Return dcX813_SubIns
            End Get
        End Property
        Public ReadOnly Property X813_IniPerColumn() As DataColumn
            Get
                Return dcX813_IniPer
            End Get
        End Property
        Public ReadOnly Property X813_FinPerColumn() As DataColumn
            Get
                Return dcX813_FinPer
            End Get
        End Property
        Public ReadOnly Property X813_SimulazioneColumn() As DataColumn
            Get
                Return dcX813_Simulazione
            End Get
        End Property
        Public ReadOnly Property X813_TipoDichColumn() As DataColumn
            Get
                Return dcX813_TipoDich
            End Get
        End Property
        Public ReadOnly Property X813_A_TipoTrasColumn() As DataColumn
            Get
                Return dcX813_A_TipoTras
            End Get
        End Property
        Public ReadOnly Property X813_A2021_GGColumn() As DataColumn
            Get
                Return dcX813_A2021_GG
            End Get
        End Property
        Public ReadOnly Property X813_A2021_BeniColumn() As DataColumn
            Get
                Return dcX813_A2021_Beni
            End Get
        End Property
        Public ReadOnly Property X813_A2021_ImmColumn() As DataColumn
            Get
                Return dcX813_A2021_Imm
            End Get
        End Property
        Public ReadOnly Property X813_A2021_ImmA10Column() As DataColumn
            Get
                Return dcX813_A2021_ImmA10
            End Get
        End Property
        Public ReadOnly Property X813_A2021_ImmAbColumn() As DataColumn
            Get
                Return dcX813_A2021_ImmAb
            End Get
        End Property
        Public ReadOnly Property X813_A2021_AltreColumn() As DataColumn
            Get
                Return dcX813_A2021_Altre
            End Get
        End Property
        Public ReadOnly Property X813_A2021_ComuniColumn() As DataColumn
            Get
                Return dcX813_A2021_Comuni
            End Get
        End Property
        Public ReadOnly Property X813_A2022_GGColumn() As DataColumn
            Get
                Return dcX813_A2022_GG
            End Get
        End Property
        Public ReadOnly Property X813_A2022_BeniColumn() As DataColumn
            Get
                Return dcX813_A2022_Beni
            End Get
        End Property
        Public ReadOnly Property X813_A2022_ImmColumn() As DataColumn
            Get
                Return dcX813_A2022_Imm
            End Get
        End Property
        Public ReadOnly Property X813_A2022_ImmA10Column() As DataColumn
            Get
                Return dcX813_A2022_ImmA10
            End Get
        End Property
        Public ReadOnly Property X813_A2022_ImmAbColumn() As DataColumn
            Get
                Return dcX813_A2022_ImmAb
            End Get
        End Property
        Public ReadOnly Property X813_A2022_AltreColumn() As DataColumn
            Get
                Return dcX813_A2022_Altre
            End Get
        End Property
        Public ReadOnly Property X813_A2022_ComuniColumn() As DataColumn
            Get
                Return dcX813_A2022_Comuni
            End Get
        End Property
        Public ReadOnly Property X813_A2023_GGColumn() As DataColumn
            Get
                Return dcX813_A2023_GG
            End Get
        End Property
        Public ReadOnly Property X813_A2023_BeniColumn() As DataColumn
            Get
                Return dcX813_A2023_Beni
            End Get
        End Property
        Public ReadOnly Property X813_A2023_ImmColumn() As DataColumn
            Get
                Return dcX813_A2023_Imm
            End Get
        End Property
        Public ReadOnly Property X813_A2023_ImmA10Column() As DataColumn
            Get
                Return dcX813_A2023_ImmA10
            End Get
        End Property
        Public ReadOnly Property X813_A2023_ImmAbColumn() As DataColumn
            Get
                Return dcX813_A2023_ImmAb
            End Get
        End Property
        Public ReadOnly Property X813_A2023_AltreColumn() As DataColumn
            Get
                Return dcX813_A2023_Altre
            End Get
        End Property
        Public ReadOnly Property X813_A2023_ComuniColumn() As DataColumn
            Get
                Return dcX813_A2023_Comuni
            End Get
        End Property
        Public ReadOnly Property X813_A2021_RicaviColumn() As DataColumn
            Get
                Return dcX813_A2021_Ricavi
            End Get
        End Property
        Public ReadOnly Property X813_A2021_IncRimColumn() As DataColumn
            Get
                Return dcX813_A2021_IncRim
            End Get
        End Property
        Public ReadOnly Property X813_A2021_ProvColumn() As DataColumn
            Get
                Return dcX813_A2021_Prov
            End Get
        End Property
        Public ReadOnly Property X813_A2022_RicaviColumn() As DataColumn
            Get
                Return dcX813_A2022_Ricavi
            End Get
        End Property
        Public ReadOnly Property X813_A2022_IncRimColumn() As DataColumn
            Get
                Return dcX813_A2022_IncRim
            End Get
        End Property
        Public ReadOnly Property X813_A2022_ProvColumn() As DataColumn
            Get
                Return dcX813_A2022_Prov
            End Get
        End Property
        Public ReadOnly Property X813_A2023_RicaviColumn() As DataColumn
            Get
                Return dcX813_A2023_Ricavi
            End Get
        End Property
        Public ReadOnly Property X813_A2023_IncRimColumn() As DataColumn
            Get
                Return dcX813_A2023_IncRim
            End Get
        End Property
        Public ReadOnly Property X813_A2023_ProvColumn() As DataColumn
            Get
                Return dcX813_A2023_Prov
            End Get
        End Property
        Public ReadOnly Property X813_S19_ManColumn() As DataColumn
            Get
                Return dcX813_S19_Man
            End Get
        End Property
        Public ReadOnly Property X813_UtiliCorrColumn() As DataColumn
            Get
                Return dcX813_UtiliCorr
            End Get
        End Property
#End Region


        ''' <summary>
        ''' This counts every entry in Rows, including rows marked deleted but not yet removed by
        ''' AcceptChanges.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast holds because this table builds all bridator rows through NewRowFromBuilder. An
        ''' index outside 0 to Count - 1 raises from Rows. A row marked deleted is returned, but
        ''' reading bridator values raises.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As X813RNRow
            Get
                Return CType(Me.Rows(index), X813RNRow)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' The base Clone copies the schema without rows, and the copy is then cast to this
            ' typed table.
            Dim cln As X813RNDataTable = CType(MyBase.Clone, X813RNDataTable)
            ' InitVars runs on the copy before it is returned, so the copy sets bridator own column
            ' fields instead of keeping what the base Clone left.
            cln.InitVars()
            Return cln
        End Function

#Region "Metodi per aggiunta, rimozione e ricerca di righe nella tabella X813RN"
        ''' <summary>
        ''' The new row is detached. It is not in Rows and not counted until it is passed to
        ''' AddX813RNRow.
        ''' </summary>
        Public Function NewX813RNRow() As X813RNRow

            Return CType(Me.NewRow, X813RNRow)

        End Function

        ''' <summary>
        ''' This removes the row from the collection outright rather than marking it deleted, so no
        ''' pending delete is kept for a later update.
        ''' </summary>
        Public Sub RemoveX813RNRow(ByVal row As X813RNRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' The row must come from this table's NewX813RNRow. Adding a row that already belongs to a
        ''' table raises ArgumentException.
        ''' </summary>
        Public Sub AddX813RNRow(ByVal row As X813RNRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' This enumerates the raw Rows collection, so each item comes back as DataRow. Callers
        ''' cast it to X813RNRow, and rows marked deleted are included.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function
        ''' <summary>
        ''' This makes every row created by this table an X813RNRow, which the Item cast and the row
        ''' constructor rely on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New X813RNRow(builder)
        End Function
        ''' <summary>
        ''' This must name the same type that NewRowFromBuilder builds.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(X813RNRow)
        End Function
#End Region

#Region "ExtendedProperties"
        ''' <summary>
        ''' ExtendedProperties returns Nothing for a key that is absent, and CInt(Nothing) is 0. A
        ''' column without this property therefore reads as 0 rather than raising. The same holds
        ''' for the other Integer properties below.
        ''' </summary>
        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                Return CInt(dc.ExtendedProperties("ExtTipoCampoOrg"))
            End Get
        End Property

        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                Return CInt(dc.ExtendedProperties("ExtLenCampoOrg"))
            End Get
        End Property

        Public ReadOnly Property ExtLenDec(ByVal dc As DataColumn) As Integer
            Get
                Return CInt(dc.ExtendedProperties("ExtLenDec"))
            End Get
        End Property

        Public ReadOnly Property ExtTipoValidita(ByVal dc As DataColumn) As Integer
            Get
                Return CInt(dc.ExtendedProperties("ExtTipoValidita"))
            End Get
        End Property

        ''' <summary>
        ''' This returns a fixed literal. It is not computed from the columns of this table.
        ''' </summary>
        Public ReadOnly Property RetLenTab() As Integer
            Get
                Return 391
            End Get
        End Property
        ' Aggiunte 2013-01-30
        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As DataColumn) As String
            Get
                Return CStr(dc.ExtendedProperties("ExtDescrizioneOrg"))
            End Get
        End Property

#End Region

    End Class

    ''' <summary>
    '''Represents strongly named DataRow class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class X813RNRow
        Inherits DataRow

        ''' <summary>
        ''' This is the typed table cached at construction, so each accessor can reach bridator column
        ''' without casting Me.Table every time.
        ''' </summary>
        Private dtX813RN As X813RNDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast relies on the row being built by X813RNDataTable.NewRowFromBuilder. Rows
            ' are only made there because this constructor is Friend.
            dtX813RN = CType(Me.Table, X813RNDataTable)
        End Sub

#Region "Metodi di accesso ai dati"

        Public Property X813_DB7502024TCO() As String
            Get
                ' DBNull cannot be cast to String. The failure is caught, so every text getter
                ' returns "" for a null column.
                Try
                    Return CType(Me(dtX813RN.X813_DB7502024TCOColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                ' In Visual Basic, Nothing compares equal to "", so both an empty string and
                ' Nothing clear the column to null.
                If (Value = "") Then
                    Me(dtX813RN.X813_DB7502024TCOColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_DB7502024TCOColumn) = Left(Value, 0)
                End If
            End Set
        End Property

        Public Property X813_FLAG() As String
            Get
                Try
                    Return CType(Me(dtX813RN.X813_FLAGColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If (Value = "") Then
                    Me(dtX813RN.X813_FLAGColumn) = System.Convert.DBNull
                Else
                    ' Only the first character is kept. Passing "SN" stores "S".
                    Me(dtX813RN.X813_FLAGColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X813_Chiave() As String
            Get
                Try
                    Return CType(Me(dtX813RN.X813_ChiaveColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If (Value = "") Then
                    Me(dtX813RN.X813_ChiaveColumn) = System.Convert.DBNull
                Else
                    ' Text longer than 2 characters is cut to bridator first 2. Passing "ABC" stores
                    ' "AB".
                    Me(dtX813RN.X813_ChiaveColumn) = Left(Value, 2)
                End If
            End Set
        End Property

        Public Property X813_CodFis() As String
            Get
                Try
                    Return CType(Me(dtX813RN.X813_CodFisColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If (Value = "") Then
                    Me(dtX813RN.X813_CodFisColumn) = System.Convert.DBNull
                Else
                    ' Longer text is cut without an error. A 13-character input keeps only bridator
                    ' first 11 characters.
                    Me(dtX813RN.X813_CodFisColumn) = Left(Value, 11)
                End If
            End Set
        End Property

        Public Property X813_SubIns() As String
            Get
                Try
                    Return CType(Me(dtX813RN.X813_SubInsColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If (Value = "") Then
                    Me(dtX813RN.X813_SubInsColumn) = System.Convert.DBNull
                Else
                    ' Only the first character is kept; the rest of the input is dropped silently.
                    Me(dtX813RN.X813_SubInsColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The date with tick count zero (1 January 0001) is the empty marker. Setting it stores
        ''' null and a null reads back as it, so that exact date cannot be kept as a real value.
        ''' </summary>
        Public Property X813_IniPer() As Date
            Get
                Try
                    ' A null column fails the Date cast, so the getter returns the empty marker
                    ' instead of raising.
                    Return CType(Me(dtX813RN.X813_IniPerColumn), Date)
                Catch e As InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set(ByVal Value As Date)
                ' Only the exact zero-tick date counts as empty. Any other date, including a time
                ' on that same day, is stored as given.
                If (Value = New Date(0)) Then
                    Me(dtX813RN.X813_IniPerColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_IniPerColumn) = Value
                End If
            End Set
        End Property

        Public Property X813_FinPer() As Date
            Get
                Try
                    Return CType(Me(dtX813RN.X813_FinPerColumn), Date)
                Catch e As InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set(ByVal Value As Date)
                If (Value = New Date(0)) Then
                    Me(dtX813RN.X813_FinPerColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_FinPerColumn) = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Only True is ever stored. False is written as null, and a null reads back as False
        ''' because the Boolean cast fails, so "set to False" and "never set" look the same.
        ''' </summary>
        Public Property X813_Simulazione() As Boolean
            Get
                Try
                    Return CType(Me(dtX813RN.X813_SimulazioneColumn), Boolean)
                Catch e As InvalidCastException
                    Return Boolean.Parse("false")
                End Try
            End Get
            Set(ByVal Value As Boolean)
                ' Writing False clears the column rather than storing a value, so a saved row with
                ' False holds null here.
                If (Value = False) Then
                    Me(dtX813RN.X813_SimulazioneColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_SimulazioneColumn) = Value
                End If
            End Set
        End Property

        Public Property X813_TipoDich() As String
            Get
                Try
                    Return CType(Me(dtX813RN.X813_TipoDichColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If (Value = "") Then
                    Me(dtX813RN.X813_TipoDichColumn) = System.Convert.DBNull
                Else
                    ' Only the first character is kept, so multi-character codes lose everything
                    ' after it.
                    Me(dtX813RN.X813_TipoDichColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X813_A_TipoTras() As String
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A_TipoTrasColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If (Value = "") Then
                    Me(dtX813RN.X813_A_TipoTrasColumn) = System.Convert.DBNull
                Else
                    ' Only the first character is kept; the rest of the input is dropped silently.
                    Me(dtX813RN.X813_A_TipoTrasColumn) = Left(Value, 1)
                End If
            End Set
        End Property

        Public Property X813_A2021_GG() As String
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2021_GGColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If (Value = "") Then
                    Me(dtX813RN.X813_A2021_GGColumn) = System.Convert.DBNull
                Else
                    ' Cut to 3 characters. Passing "1234" stores "123".
                    Me(dtX813RN.X813_A2021_GGColumn) = Left(Value, 3)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Zero and null are the same for this and every other amount property: setting 0 stores
        ''' null, and a null reads back as 0. Negative and other non-zero amounts are stored
        ''' unchanged.
        ''' </summary>
        Public Property X813_A2021_Beni() As Decimal
            Get
                Try
                    ' A null column cannot be cast to Decimal. The InvalidCastException is caught,
                    ' so an empty amount reads as 0 and does not raise.
                    Return CType(Me(dtX813RN.X813_A2021_BeniColumn), Decimal)
                Catch e As InvalidCastException
                    Return Decimal.Parse("0")
                End Try
            End Get
            Set(ByVal Value As Decimal)
                ' Only an exact zero clears the column. A value such as 0.01 is stored as given.
                If (Value = Decimal.Parse("0")) Then
                    Me(dtX813RN.X813_A2021_BeniColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2021_BeniColumn) = Value
                End If
            End Set
        End Property

        Public Property X813_A2021_Imm() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2021_ImmColumn), Decimal)
                Catch e As InvalidCastException
                    Return Decimal.Parse("0")
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If (Value = Decimal.Parse("0")) Then
                    Me(dtX813RN.X813_A2021_ImmColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2021_ImmColumn) = Value
                End If
            End Set
        End Property

        Public Property X813_A2021_ImmA10() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2021_ImmA10Column), Decimal)
                Catch e As InvalidCastException
                    Return Decimal.Parse("0")
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If (Value = Decimal.Parse("0")) Then
                    Me(dtX813RN.X813_A2021_ImmA10Column) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2021_ImmA10Column) = Value
                End If
            End Set
        End Property

        Public Property X813_A2021_ImmAb() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2021_ImmAbColumn), Decimal)
                Catch e As InvalidCastException
                    Return Decimal.Parse("0")
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If (Value = Decimal.Parse("0")) Then
                    Me(dtX813RN.X813_A2021_ImmAbColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2021_ImmAbColumn) = Value
                End If
            End Set
        End Property

        Public Property X813_A2021_Altre() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2021_AltreColumn), Decimal)
                Catch e As InvalidCastException
                    Return Decimal.Parse("0")
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If (Value = Decimal.Parse("0")) Then
                    Me(dtX813RN.X813_A2021_AltreColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2021_AltreColumn) = Value
                End If
            End Set
        End Property

        Public Property X813_A2021_Comuni() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2021_ComuniColumn), Decimal)
                Catch e As InvalidCastException
                    Return Decimal.Parse("0")
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If (Value = Decimal.Parse("0")) Then
                    Me(dtX813RN.X813_A2021_ComuniColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2021_ComuniColumn) = Value
                End If
            End Set
        End Property

        Public Property X813_A2022_GG() As String
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2022_GGColumn), String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set(ByVal Value As String)
                If (Value = "") Then
                    Me(dtX813RN.X813_A2022_GGColumn) = System.Convert.DBNull
                Else
                    ' Same 3-character cut as the 2021 field. Passing "1234" stores "123".
                    Me(dtX813RN.X813_A2022_GGColumn) = Left(Value, 3)
                End If
            End Set
        End Property

        Public Property X813_A2022_Beni() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2022_BeniColumn), Decimal)
                Catch e As InvalidCastException
                    Return Decimal.Parse("0")
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If (Value = Decimal.Parse("0")) Then
                    Me(dtX813RN.X813_A2022_BeniColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2022_BeniColumn) = Value
                End If
            End Set
        End Property

        Public Property X813_A2022_Imm() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2022_ImmColumn), Decimal)
                Catch e As InvalidCastException
                    Return Decimal.Parse("0")
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If (Value = Decimal.Parse("0")) Then
                    Me(dtX813RN.X813_A2022_ImmColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2022_ImmColumn) = Value
                End If
            End Set
        End Property

        Public Property X813_A2022_ImmA10() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2022_ImmA10Column), Decimal)
                Catch e As InvalidCastException
                    Return Decimal.Parse("0")
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If (Value = Decimal.Parse("0")) Then
                    Me(dtX813RN.X813_A2022_ImmA10Column) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2022_ImmA10Column) = Value
                End If
            End Set
        End Property

        Public Property X813_A2022_ImmAb() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2022_ImmAbColumn), Decimal)
                Catch e As InvalidCastException
                    Return Decimal.Parse("0")
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If (Value = Decimal.Parse("0")) Then
                    Me(dtX813RN.X813_A2022_ImmAbColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2022_ImmAbColumn) = Value
                End If
            End Set
        End Property

        Public Property X813_A2022_Altre() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2022_AltreColumn), Decimal)
                Catch e As InvalidCastException
                    Return Decimal.Parse("0")
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If (Value = Decimal.Parse("0")) Then
                    Me(dtX813RN.X813_A2022_AltreColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2022_AltreColumn) = Value
                End If
            End Set
        End Property

        Public Property X813_A2022_Comuni() As Decimal
            Get
                Try
                    Return CType(Me(dtX813RN.X813_A2022_ComuniColumn), Decimal)
                Catch e As InvalidCastException
                    Return Decimal.Parse("0")
                End Try
            End Get
            Set(ByVal Value As Decimal)
                If (Value = Decimal.Parse("0")) Then
                    Me(dtX813RN.X813_A2022_ComuniColumn) = System.Convert.DBNull
                Else
                    Me(dtX813RN.X813_A2022_ComuniColumn) = Value
                End If
            End Set
        End Property


#End Region

    End Class

End Class
