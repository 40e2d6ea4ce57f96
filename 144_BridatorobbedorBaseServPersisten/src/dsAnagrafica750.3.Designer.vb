Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
#Region "DataRows definitions"
    
    Partial Public Class _750_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CanoneRAI() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_001.CanoneRAIColumn), Me.dt750_001.CanoneRAIColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3".Contains(value.ToString()) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CanoneRAI della tabella 750_001", value.ToString()))
                    Return
                End If
                Me.SetField(Of Short)(Me(Me.dt750_001.CanoneRAIColumn), value, Me.dt750_001.CanoneRAIColumn.ColumnName)
            End Set
        End Property
        
        Public Property Codif() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodifColumn), Me.dt750_001.CodifColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodifColumn), value, Me.dt750_001.CodifColumn.ColumnName)
            End Set
        End Property
        
        Public Property DesAt() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DesAtColumn), Me.dt750_001.DesAtColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DesAtColumn), value, Me.dt750_001.DesAtColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodAnaRColumn), Me.dt750_001.CodAnaRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodAnaRColumn), value, Me.dt750_001.CodAnaRColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarCarR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatVarCarRColumn), Me.dt750_001.DatVarCarRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DatVarCarRColumn), value, Me.dt750_001.DatVarCarRColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarCarR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.OraVarCarRColumn), Me.dt750_001.OraVarCarRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.OraVarCarRColumn), value, Me.dt750_001.OraVarCarRColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarAnaR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatVarAnaRColumn), Me.dt750_001.DatVarAnaRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DatVarAnaRColumn), value, Me.dt750_001.DatVarAnaRColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarAnaR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.OraVarAnaRColumn), Me.dt750_001.OraVarAnaRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.OraVarAnaRColumn), value, Me.dt750_001.OraVarAnaRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodFisR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodFisRColumn), Me.dt750_001.CodFisRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodFisRColumn), value, Me.dt750_001.CodFisRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaSocR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodAnaSocRColumn), Me.dt750_001.CodAnaSocRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodAnaSocRColumn), value, Me.dt750_001.CodAnaSocRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodFisSocDic_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodFisSocDic_IRAPColumn), Me.dt750_001.CodFisSocDic_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodFisSocDic_IRAPColumn), value, Me.dt750_001.CodFisSocDic_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognomeR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CognomeRColumn), Me.dt750_001.CognomeRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CognomeRColumn), value, Me.dt750_001.CognomeRColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.NomeRColumn), Me.dt750_001.NomeRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.NomeRColumn), value, Me.dt750_001.NomeRColumn.ColumnName)
            End Set
        End Property
        
        Public Property SessoR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.SessoRColumn), Me.dt750_001.SessoRColumn.ColumnName)
            End Get
            Set
                If (" |M|F".Contains(value.ToString()) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SessoR della tabella 750_001", value.ToString()))
                    Return
                End If
                Me.SetField(Of String)(Me(Me.dt750_001.SessoRColumn), value, Me.dt750_001.SessoRColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatNasR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatNasRColumn), Me.dt750_001.DatNasRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DatNasRColumn), value, Me.dt750_001.DatNasRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComNasR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodComNasRColumn), Me.dt750_001.CodComNasRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodComNasRColumn), value, Me.dt750_001.CodComNasRColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComNasR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.ComNasRColumn), Me.dt750_001.ComNasRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.ComNasRColumn), value, Me.dt750_001.ComNasRColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProNasR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.ProNasRColumn), Me.dt750_001.ProNasRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.ProNasRColumn), value, Me.dt750_001.ProNasRColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodCarR() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_001.CodCarRColumn), Me.dt750_001.CodCarRColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|5|6|7|8|9".Contains(value.ToString()) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CodCarR della tabella 750_001", value.ToString()))
                    Return
                End If
                Me.SetField(Of Short)(Me(Me.dt750_001.CodCarRColumn), value, Me.dt750_001.CodCarRColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatCarR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatCarRColumn), Me.dt750_001.DatCarRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DatCarRColumn), value, Me.dt750_001.DatCarRColumn.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoR() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.TelefonoRColumn), Me.dt750_001.TelefonoRColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.TelefonoRColumn), value, Me.dt750_001.TelefonoRColumn.ColumnName)
            End Set
        End Property
        
        Public Property RifConv() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_001.RifConvColumn), Me.dt750_001.RifConvColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_001.RifConvColumn), value, Me.dt750_001.RifConvColumn.ColumnName)
            End Set
        End Property
        
        Public Property NonInviareMail() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.NonInviareMailColumn), Me.dt750_001.NonInviareMailColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.NonInviareMailColumn), value, Me.dt750_001.NonInviareMailColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataLaser() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailInviataLaserColumn), Me.dt750_001.MailInviataLaserColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailInviataLaserColumn), value, Me.dt750_001.MailInviataLaserColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataImpTel() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailInviataImpTelColumn), Me.dt750_001.MailInviataImpTelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailInviataImpTelColumn), value, Me.dt750_001.MailInviataImpTelColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodReg_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.CodReg_IrapColumn), Me.dt750_001.CodReg_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.CodReg_IrapColumn), value, Me.dt750_001.CodReg_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property DesReg_Irap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DesReg_IrapColumn), Me.dt750_001.DesReg_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DesReg_IrapColumn), value, Me.dt750_001.DesReg_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatIniProc_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatIniProc_IRAPColumn), Me.dt750_001.DatIniProc_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DatIniProc_IRAPColumn), value, Me.dt750_001.DatIniProc_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatFinProc_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.DatFinProc_IRAPColumn), Me.dt750_001.DatFinProc_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.DatFinProc_IRAPColumn), value, Me.dt750_001.DatFinProc_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property NoTerm_IRAP() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.NoTerm_IRAPColumn), Me.dt750_001.NoTerm_IRAPColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.NoTerm_IRAPColumn), value, Me.dt750_001.NoTerm_IRAPColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailInviataIrapColumn), Me.dt750_001.MailInviataIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailInviataIrapColumn), value, Me.dt750_001.MailInviataIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailImpTelIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailImpTelIrapColumn), Me.dt750_001.MailImpTelIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailImpTelIrapColumn), value, Me.dt750_001.MailImpTelIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataSaldoAcc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailInviataSaldoAccColumn), Me.dt750_001.MailInviataSaldoAccColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailInviataSaldoAccColumn), value, Me.dt750_001.MailInviataSaldoAccColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataIIAcc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailInviataIIAccColumn), Me.dt750_001.MailInviataIIAccColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailInviataIIAccColumn), value, Me.dt750_001.MailInviataIIAccColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataCirc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_001.MailInviataCircColumn), Me.dt750_001.MailInviataCircColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_001.MailInviataCircColumn), value, Me.dt750_001.MailInviataCircColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
#End Region
    
End Class
