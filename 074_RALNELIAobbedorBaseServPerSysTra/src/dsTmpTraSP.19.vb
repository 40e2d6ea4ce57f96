Option Strict Off
Option Explicit On

Imports System
Imports System.Data


Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTmpTraSP
    Inherits DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class X808ACRow
        Inherits DataRow
        
        ''' <summary>
        ''' Start of the period. New Date(0) (Date.MinValue) is the "no value" marker in both
        ''' directions: setting it stores DBNull, and a DBNull cell reads back as it.
        ''' </summary>
        Public Property X808_IniPer() As Date
            Get
                ' A DBNull cell cannot be cast to Date and throws InvalidCastException. Catching
                ' it returns the marker for a null cell instead of raising an error.
                Try 
                    Return CType(Me(Me.dtX808AC.X808_IniPerColumn),Date)
                Catch e As InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                ' Only the exact marker clears the column. Any other date, however early, is
                ' stored as given.
                If (value = New Date(0)) Then
                    Me(Me.dtX808AC.X808_IniPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_IniPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X808_FinPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_FinPerColumn),Date)
                Catch e As InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX808AC.X808_FinPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_FinPerColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' False is never stored. Setting False writes DBNull, and a null cell reads back as False,
        ''' so an unset flag and a False flag cannot be told apart.
        ''' </summary>
        Public Property X808_Simulazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_SimulazioneColumn),Boolean)
                Catch e As InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX808AC.X808_SimulazioneColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_SimulazioneColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Text properties follow one pattern: an empty value is stored as DBNull and a null cell
        ''' reads back as "". Longer text is cut to the column length without an error.
        ''' </summary>
        Public Property X808_TipoDich() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_TipoDichColumn),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                ' In Visual Basic a Nothing string compares equal to "", so both Nothing and ""
                ' clear the column. Whitespace-only text is not empty and is stored as given.
                If (value = "") Then
                    Me(Me.dtX808AC.X808_TipoDichColumn) = System.Convert.DBNull
                Else
                    ' Only the first character is kept. For example, "AB" is stored as "A".
                    Me(Me.dtX808AC.X808_TipoDichColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X808_CodFisC() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_CodFisCColumn),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX808AC.X808_CodFisCColumn) = System.Convert.DBNull
                Else
                    ' A 20-character value keeps characters 1 to 16. A value of 16 characters or
                    ' fewer is stored whole.
                    Me(Me.dtX808AC.X808_CodFisCColumn) = Left(value, 16)
                End If
            End Set
        End Property
        
        Public Property X808_Denominazione() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_DenominazioneColumn),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX808AC.X808_DenominazioneColumn) = System.Convert.DBNull
                Else
                    ' A 45-character name is stored as bridator first 40 characters. Reading it back
                    ' returns the shortened text, not the value that was set.
                    Me(Me.dtX808AC.X808_DenominazioneColumn) = Left(value, 40)
                End If
            End Set
        End Property
        
        Public Property X808_AC2_CodCom() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC2_CodComColumn),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX808AC.X808_AC2_CodComColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC2_CodComColumn) = Left(value, 4)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as X808_Simulazione: False is stored as DBNull and cannot be told apart from
        ''' an unset value.
        ''' </summary>
        Public Property X808_AC2_FlagLoc() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC2_FlagLocColumn),Boolean)
                Catch e As InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX808AC.X808_AC2_FlagLocColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC2_FlagLocColumn) = value
                End If
            End Set
        End Property
        
        Public Property X808_AC2_Comune() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC2_ComuneColumn),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX808AC.X808_AC2_ComuneColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC2_ComuneColumn) = Left(value, 28)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Zero is stored as DBNull, so a real zero amount and a missing one both read back as 0.
        ''' </summary>
        Public Property X808_AC2_TerUrb() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC2_TerUrbColumn),Decimal)
                Catch e As InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                ' The Decimal is compared with the integer 0, so 0.00 also clears the column. Any
                ' non-zero value, including a negative one, is stored.
                If (value = 0) Then
                    Me(Me.dtX808AC.X808_AC2_TerUrbColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC2_TerUrbColumn) = value
                End If
            End Set
        End Property
        
        Public Property X808_AC2_UrbCom() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC2_UrbComColumn),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX808AC.X808_AC2_UrbComColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC2_UrbComColumn) = Left(value, 3)
                End If
            End Set
        End Property
        
        Public Property X808_AC2_Foglio() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC2_FoglioColumn),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX808AC.X808_AC2_FoglioColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC2_FoglioColumn) = Left(value, 4)
                End If
            End Set
        End Property
        
        Public Property X808_AC2_PartC1() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC2_PartC1Column),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX808AC.X808_AC2_PartC1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC2_PartC1Column) = Left(value, 5)
                End If
            End Set
        End Property
        
        Public Property X808_AC2_PartC2() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC2_PartC2Column),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX808AC.X808_AC2_PartC2Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC2_PartC2Column) = Left(value, 4)
                End If
            End Set
        End Property
        
        Public Property X808_AC2_SubAlt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC2_SubAltColumn),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX808AC.X808_AC2_SubAltColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC2_SubAltColumn) = Left(value, 4)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same Date.MinValue marker as X808_IniPer.
        ''' </summary>
        Public Property X808_AC3_AccData() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC3_AccDataColumn),Date)
                Catch e As InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX808AC.X808_AC3_AccDataColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC3_AccDataColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The text is cut but not checked. A 12-character value keeps bridator first 9 characters, and
        ''' non-digit characters are kept.
        ''' </summary>
        Public Property X808_AC3_AccNum() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC3_AccNumColumn),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX808AC.X808_AC3_AccNumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC3_AccNumColumn) = Left(value, 9)
                End If
            End Set
        End Property
        
        Public Property X808_AC3_AccCodPro() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC3_AccCodProColumn),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX808AC.X808_AC3_AccCodProColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC3_AccCodProColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X808_AC3_AccDesPro() As String
            Get
                Try 
                    Return CType(Me(Me.dtX808AC.X808_AC3_AccDesProColumn),String)
                Catch e As InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX808AC.X808_AC3_AccDesProColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX808AC.X808_AC3_AccDesProColumn) = Left(value, 28)
                End If
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class X809ACForDataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column field stays Nothing until InitVars binds it by name.
        ''' </summary>
        Private dcX809_DB7502024TCO As DataColumn
        
        Private dcX809_FLAG As DataColumn
        
        Private dcX809_Chiave As DataColumn
        
        Private dcX809_CodFis As DataColumn
        
        Private dcX809_SubIns As DataColumn
        
        Private dcX809_IniPer As DataColumn
        
        Private dcX809_FinPer As DataColumn
        
        Private dcX809_Simulazione As DataColumn
        
        Private dcX809_TipoDich As DataColumn
        
        Private dcX809_CodFisC As DataColumn
        
        Private dcX809_CodFisF As DataColumn
        
        Private dcX809_Cognome As DataColumn
        
        Private dcX809_Nome As DataColumn
        
        Private dcX809_Sesso As DataColumn
        
        Private dcX809_DatNas As DataColumn
        
        Private dcX809_CodComNas As DataColumn
        
        Private dcX809_ComNas As DataColumn
        
        Private dcX809_ProNas As DataColumn
        
        Private dcX809_ImpAcq As DataColumn
        
        Private dcX809_CodEst As DataColumn
        
        ''' <summary>
        ''' Builds a new table named X809ACFor whose columns come from InitClass. NomeDatabase and
        ''' OrdineAggiornamento are set after the columns exist.
        ''' </summary>
        Friend Sub New()
            MyBase.New("X809ACFor")
            Me.InitClass
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        ''' <summary>
        ''' Only the given table's name is passed on, and InitClass is not called here. Columns used
        ''' by InitVars must already be in this table's Columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        ''' <summary>
        ''' Binds every field by column name. These names must match the columns the table holds. A
        ''' name missing from Columns leaves bridator field Nothing instead of raising an error, so any
        ''' later use of that field fails.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcX809_DB7502024TCO = Me.Columns("X809_DB7502024TCO")
            Me.dcX809_FLAG = Me.Columns("X809_FLAG")
            Me.dcX809_Chiave = Me.Columns("X809_Chiave")
            Me.dcX809_CodFis = Me.Columns("X809_CodFis")
            Me.dcX809_SubIns = Me.Columns("X809_SubIns")
            Me.dcX809_IniPer = Me.Columns("X809_IniPer")
            Me.dcX809_FinPer = Me.Columns("X809_FinPer")
            Me.dcX809_Simulazione = Me.Columns("X809_Simulazione")
            Me.dcX809_TipoDich = Me.Columns("X809_TipoDich")
            Me.dcX809_CodFisC = Me.Columns("X809_CodFisC")
            Me.dcX809_CodFisF = Me.Columns("X809_CodFisF")
            Me.dcX809_Cognome = Me.Columns("X809_Cognome")
            Me.dcX809_Nome = Me.Columns("X809_Nome")
            Me.dcX809_Sesso = Me.Columns("X809_Sesso")
            Me.dcX809_DatNas = Me.Columns("X809_DatNas")
            Me.dcX809_CodComNas = Me.Columns("X809_CodComNas")
            Me.dcX809_ComNas = Me.Columns("X809_ComNas")
            Me.dcX809_ProNas = Me.Columns("X809_ProNas")
            Me.dcX809_ImpAcq = Me.Columns("X809_ImpAcq")
            Me.dcX809_CodEst = Me.Columns("X809_CodEst")
        End Sub
        
    End Class
    
End Class
