Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CodiceAtti() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CodiceAttiColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CodiceAttiColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CodiceAttiColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CodiceAttiColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property DescrAtt() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.DescrAttColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.DescrAttColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.DescrAttColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.DescrAttColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property DenomCapo() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.DenomCapoColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.DenomCapoColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.DenomCapoColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.DenomCapoColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CodEst() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CodEstColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CodEstColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CodEstColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CodEstColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Estero() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.EsteroColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.EsteroColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.EsteroColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.EsteroColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property IndicazioneXBRL() As Short
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.IndicazioneXBRLColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As Short
                ret = Me.GetFieldShort(objRow, Me.dtBIL_001.IndicazioneXBRLColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.IndicazioneXBRLColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of Short)(objRow, value, Me.dtBIL_001.IndicazioneXBRLColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property SocLiquida() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.SocLiquidaColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.SocLiquidaColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.SocLiquidaColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.SocLiquidaColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property SocUnico() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.SocUnicoColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.SocUnicoColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.SocUnicoColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.SocUnicoColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler02() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler02Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler02Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler02Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler02Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler03() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler03Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler03Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler03Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler03Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler04() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler04Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler04Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler04Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler04Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler05() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler05Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler05Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler05Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler05Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler06() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler06Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler06Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler06Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler06Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler07() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler07Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler07Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler07Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler07Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler08() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler08Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler08Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler08Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler08Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler09() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler09Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler09Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler09Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler09Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler10() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler10Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler10Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler10Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler10Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler11() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler11Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler11Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler11Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler11Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler12() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler12Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler12Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler12Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler12Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler13() As Short
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler13Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As Short
                ret = Me.GetFieldShort(objRow, Me.dtBIL_001.Filler13Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler13Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of Short)(objRow, value, Me.dtBIL_001.Filler13Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler14() As Short
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler14Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As Short
                ret = Me.GetFieldShort(objRow, Me.dtBIL_001.Filler14Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler14Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of Short)(objRow, value, Me.dtBIL_001.Filler14Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property EMail() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.EMailColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.EMailColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.EMailColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.EMailColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property NonInviareMail() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.NonInviareMailColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.NonInviareMailColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.NonInviareMailColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.NonInviareMailColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property TipoAmm() As Short
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.TipoAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As Short
                ret = Me.GetFieldShort(objRow, Me.dtBIL_001.TipoAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.TipoAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of Short)(objRow, value, Me.dtBIL_001.TipoAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property DatVarAmm() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.DatVarAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.DatVarAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.DatVarAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.DatVarAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property OraVarAmm() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.OraVarAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.OraVarAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.OraVarAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.OraVarAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CognAmm() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CognAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CognAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CognAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CognAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property NomeAmm() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.NomeAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.NomeAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.NomeAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.NomeAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CodAnaAmm() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CodAnaAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CodAnaAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CodAnaAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CodAnaAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CognLiq() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CognLiqColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CognLiqColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CognLiqColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CognLiqColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property NomeLiq() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.NomeLiqColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.NomeLiqColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.NomeLiqColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.NomeLiqColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CodAnaLiq() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CodAnaLiqColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CodAnaLiqColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CodAnaLiqColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CodAnaLiqColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CognPres() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CognPresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CognPresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CognPresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CognPresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property NomePres() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.NomePresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.NomePresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.NomePresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.NomePresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property FirmaDocPDFPres() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.FirmaDocPDFPresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.FirmaDocPDFPresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.FirmaDocPDFPresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.FirmaDocPDFPresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CodAnaPres() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CodAnaPresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CodAnaPresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CodAnaPresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CodAnaPresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CognAmmiDel() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CognAmmiDelColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CognAmmiDelColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CognAmmiDelColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CognAmmiDelColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
    End Class
    
End Class
