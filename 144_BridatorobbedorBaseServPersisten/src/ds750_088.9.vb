Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System
Imports System.Data

Partial Public Class ds750_088
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Text columns below store what the caller passes without any check here. Only the Short
        ''' setters with a value list filter their input.
        ''' </summary>
        Public Property NoTrasfDaF24() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.NoTrasfDaF24Column), Me.dt750_088.NoTrasfDaF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NoTrasfDaF24Column), value, Me.dt750_088.NoTrasfDaF24Column.ColumnName)
            End Set
        End Property
        
        Public Property TrasfDaF24Avvenuto() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.TrasfDaF24AvvenutoColumn), Me.dt750_088.TrasfDaF24AvvenutoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.TrasfDaF24AvvenutoColumn), value, Me.dt750_088.TrasfDaF24AvvenutoColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Change date and time are held as two separate text columns (DatVarTraIva with
        ''' OraVarTraIva, and likewise for the other Dat/Ora and Var_Data/Var_Ora pairs). Writing
        ''' one never updates bridator partner, so callers set both.
        ''' </summary>
        Public Property DatVarTraIva() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarTraIvaColumn), Me.dt750_088.DatVarTraIvaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarTraIvaColumn), value, Me.dt750_088.DatVarTraIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarTraIva() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarTraIvaColumn), Me.dt750_088.OraVarTraIvaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarTraIvaColumn), value, Me.dt750_088.OraVarTraIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataImp() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Var_DataImpColumn), Me.dt750_088.Var_DataImpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_DataImpColumn), value, Me.dt750_088.Var_DataImpColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraImp() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Var_OraImpColumn), Me.dt750_088.Var_OraImpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_OraImpColumn), value, Me.dt750_088.Var_OraImpColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataBil() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Var_DataBilColumn), Me.dt750_088.Var_DataBilColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_DataBilColumn), value, Me.dt750_088.Var_DataBilColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraBil() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Var_OraBilColumn), Me.dt750_088.Var_OraBilColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_OraBilColumn), value, Me.dt750_088.Var_OraBilColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataContab() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Var_DataContabColumn), Me.dt750_088.Var_DataContabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_DataContabColumn), value, Me.dt750_088.Var_DataContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraContab() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.Var_OraContabColumn), Me.dt750_088.Var_OraContabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.Var_OraContabColumn), value, Me.dt750_088.Var_OraContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarPaghe() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarPagheColumn), Me.dt750_088.DatVarPagheColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarPagheColumn), value, Me.dt750_088.DatVarPagheColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarPaghe() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarPagheColumn), Me.dt750_088.OraVarPagheColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarPagheColumn), value, Me.dt750_088.OraVarPagheColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarTraRH740() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.DatVarTraRH740Column), Me.dt750_088.DatVarTraRH740Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.DatVarTraRH740Column), value, Me.dt750_088.DatVarTraRH740Column.ColumnName)
            End Set
        End Property
        
        Public Property OraVarTraRH740() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.OraVarTraRH740Column), Me.dt750_088.OraVarTraRH740Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.OraVarTraRH740Column), value, Me.dt750_088.OraVarTraRH740Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The period start and end are plain text, and nothing here checks that PeriodoUtDal comes
        ''' before PeriodoUtAl.
        ''' </summary>
        Public Property PeriodoUtDal() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.PeriodoUtDalColumn), Me.dt750_088.PeriodoUtDalColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.PeriodoUtDalColumn), value, Me.dt750_088.PeriodoUtDalColumn.ColumnName)
            End Set
        End Property
        
        Public Property PeriodoUtAl() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.PeriodoUtAlColumn), Me.dt750_088.PeriodoUtAlColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.PeriodoUtAlColumn), value, Me.dt750_088.PeriodoUtAlColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Coded column that accepts only 0 or 1.
        ''' </summary>
        Public Property ConsideraVersato() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.ConsideraVersatoColumn), Me.dt750_088.ConsideraVersatoColumn.ColumnName)
            End Get
            Set
                ' This is a substring test on the number's text. It matches exactly only while
                ' every listed code is a single digit, since a Short's text never contains the
                ' separator. Adding a code like 12 to the list would also let 1 and 2 through.
                If Not "0|1".Contains(value.ToString()) Then
                    ' A rejected value shows a message and the setter returns normally, so the
                    ' column keeps bridator previous value. Callers can only detect the rejection by
                    ' reading the property back. For example, setting 2 shows "Il valore 2 ..."
                    ' and leaves the stored 0 or 1 untouched.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ConsideraVersato della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.ConsideraVersatoColumn), value, Me.dt750_088.ConsideraVersatoColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property AssenzaStudiCompF() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.AssenzaStudiCompFColumn), Me.dt750_088.AssenzaStudiCompFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.AssenzaStudiCompFColumn), value, Me.dt750_088.AssenzaStudiCompFColumn.ColumnName)
            End Set
        End Property
        
        Public Property AssenzaStudiCompG() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.AssenzaStudiCompGColumn), Me.dt750_088.AssenzaStudiCompGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.AssenzaStudiCompGColumn), value, Me.dt750_088.AssenzaStudiCompGColumn.ColumnName)
            End Set
        End Property
        
        Public Property InvioAltreCom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.InvioAltreComColumn), Me.dt750_088.InvioAltreComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.InvioAltreComColumn), value, Me.dt750_088.InvioAltreComColumn.ColumnName)
            End Set
        End Property
        
        Public Property RicezAltreCom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.RicezAltreComColumn), Me.dt750_088.RicezAltreComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.RicezAltreComColumn), value, Me.dt750_088.RicezAltreComColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Coded column that accepts 0, 1 or 2. A negative value fails because bridator text "-1" does
        ''' not occur in "0|1|2".
        ''' </summary>
        Public Property ChkLst_TraImpCalc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.ChkLst_TraImpCalcColumn), Me.dt750_088.ChkLst_TraImpCalcColumn.ColumnName)
            End Get
            Set
                ' Same substring rule as ConsideraVersato. It is exact only while all codes stay
                ' one digit long.
                If Not "0|1|2".Contains(value.ToString()) Then
                    ' No exception is raised on rejection, and the column keeps bridator previous
                    ' value.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ChkLst_TraImpCalc della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.ChkLst_TraImpCalcColumn), value, Me.dt750_088.ChkLst_TraImpCalcColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The intermediary's tax code, names, signature flag and title are stored here. A second,
        ''' independent set with the _IRAP suffix follows. Writing one set never copies into the
        ''' other.
        ''' </summary>
        Public Property CodFisInt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.CodFisIntColumn), Me.dt750_088.CodFisIntColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CodFisIntColumn), value, Me.dt750_088.CodFisIntColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognomeInt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.CognomeIntColumn), Me.dt750_088.CognomeIntColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CognomeIntColumn), value, Me.dt750_088.CognomeIntColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeInt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.NomeIntColumn), Me.dt750_088.NomeIntColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NomeIntColumn), value, Me.dt750_088.NomeIntColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The signature flag accepts only 0 or 1. Any other value is reported in a message and is
        ''' not stored.
        ''' </summary>
        Public Property FirmaInt() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.FirmaIntColumn), Me.dt750_088.FirmaIntColumn.ColumnName)
            End Get
            Set
                ' This uses the same single-digit substring check as the other coded columns.
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FirmaInt della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.FirmaIntColumn), value, Me.dt750_088.FirmaIntColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TitoloInt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.TitoloIntColumn), Me.dt750_088.TitoloIntColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.TitoloIntColumn), value, Me.dt750_088.TitoloIntColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' These columns hold the intermediary data for the IRAP part. They are kept apart from
        ''' CodFisInt and bridator related columns above.
        ''' </summary>
        Public Property CodFisInt_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.CodFisInt_IRAPColumn), Me.dt750_088.CodFisInt_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CodFisInt_IRAPColumn), value, Me.dt750_088.CodFisInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognomeInt_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.CognomeInt_IRAPColumn), Me.dt750_088.CognomeInt_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.CognomeInt_IRAPColumn), value, Me.dt750_088.CognomeInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeInt_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.NomeInt_IRAPColumn), Me.dt750_088.NomeInt_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NomeInt_IRAPColumn), value, Me.dt750_088.NomeInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The IRAP signature flag follows the same 0 or 1 rule as FirmaInt, and it is validated on
        ''' bridator own.
        ''' </summary>
        Public Property FirmaInt_IRAP() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.FirmaInt_IRAPColumn), Me.dt750_088.FirmaInt_IRAPColumn.ColumnName)
            End Get
            Set
                ' A rejected value leaves the stored flag unchanged and only shows a message.
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FirmaInt_IRAP della tabella 750_088", value.ToString()))
                Else
                    Me.SetField(Me(Me.dt750_088.FirmaInt_IRAPColumn), value, Me.dt750_088.FirmaInt_IRAPColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TitoloInt_IRAP() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_088.TitoloInt_IRAPColumn), Me.dt750_088.TitoloInt_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.TitoloInt_IRAPColumn), value, Me.dt750_088.TitoloInt_IRAPColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This counter is a Short with no range or sign check, so negative values are stored as
        ''' given.
        ''' </summary>
        Public Property NumS_StartUp() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_StartUpColumn), Me.dt750_088.NumS_StartUpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_StartUpColumn), value, Me.dt750_088.NumS_StartUpColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Like NumS_StartUp, this counter accepts any Short value unchecked.
        ''' </summary>
        Public Property NumS_ZFU() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_088.NumS_ZFUColumn), Me.dt750_088.NumS_ZFUColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_088.NumS_ZFUColumn), value, Me.dt750_088.NumS_ZFUColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
