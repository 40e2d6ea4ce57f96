Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Public ReadOnly Property D3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD3
            End Get
        End Property
        
        Public ReadOnly Property VarD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD3
            End Get
        End Property
        
        Public ReadOnly Property EntroD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD3
            End Get
        End Property
        
        Public ReadOnly Property OltreD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD3
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D3
            End Get
        End Property
        
        Public ReadOnly Property D4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD4
            End Get
        End Property
        
        Public ReadOnly Property VarD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD4
            End Get
        End Property
        
        Public ReadOnly Property EntroD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD4
            End Get
        End Property
        
        Public ReadOnly Property OltreD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD4
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D4
            End Get
        End Property
        
        Public ReadOnly Property D5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD5
            End Get
        End Property
        
        Public ReadOnly Property VarD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD5
            End Get
        End Property
        
        Public ReadOnly Property EntroD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD5
            End Get
        End Property
        
        Public ReadOnly Property OltreD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD5
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D5
            End Get
        End Property
        
        Public ReadOnly Property D6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD6
            End Get
        End Property
        
        Public ReadOnly Property VarD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD6
            End Get
        End Property
        
        Public ReadOnly Property EntroD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD6
            End Get
        End Property
        
        Public ReadOnly Property OltreD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD6
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D6
            End Get
        End Property
        
        Public ReadOnly Property D7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD7
            End Get
        End Property
        
        Public ReadOnly Property VarD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD7
            End Get
        End Property
        
        Public ReadOnly Property EntroD7LeasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD7Leas
            End Get
        End Property
        
        Public ReadOnly Property EntroD7AltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD7Altri
            End Get
        End Property
        
        Public ReadOnly Property EntroD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD7
            End Get
        End Property
        
        Public ReadOnly Property OltreD7LeasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD7Leas
            End Get
        End Property
        
        Public ReadOnly Property OltreD7AltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD7Altri
            End Get
        End Property
        
        Public ReadOnly Property OltreD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD7
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D7
            End Get
        End Property
        
        Public ReadOnly Property D8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD8
            End Get
        End Property
        
        Public ReadOnly Property VarD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD8
            End Get
        End Property
        
        Public ReadOnly Property EntroD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD8
            End Get
        End Property
        
        Public ReadOnly Property OltreD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD8
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D8
            End Get
        End Property
        
        Public ReadOnly Property D9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD9
            End Get
        End Property
        
        Public ReadOnly Property VarD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD9
            End Get
        End Property
        
        Public ReadOnly Property EntroD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD9
            End Get
        End Property
        
        Public ReadOnly Property OltreD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD9
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D9
            End Get
        End Property
        
        Public ReadOnly Property D10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD10
            End Get
        End Property
        
        Public ReadOnly Property VarD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD10
            End Get
        End Property
        
        Public ReadOnly Property EntroD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD10
            End Get
        End Property
        
        Public ReadOnly Property OltreD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD10
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D10
            End Get
        End Property
        
        Public ReadOnly Property D11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD11
            End Get
        End Property
        
        Public ReadOnly Property VarD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD11
            End Get
        End Property
        
        Public ReadOnly Property EntroD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD11
            End Get
        End Property
        
        Public ReadOnly Property OltreD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD11
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D11
            End Get
        End Property
        
        Public ReadOnly Property D11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD11b
            End Get
        End Property
        
        Public ReadOnly Property VarD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD11b
            End Get
        End Property
        
        Public ReadOnly Property EntroD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD11b
            End Get
        End Property
        
        Public ReadOnly Property OltreD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD11b
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D11b
            End Get
        End Property
        
        Public ReadOnly Property D12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD12
            End Get
        End Property
        
        Public ReadOnly Property VarD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD12
            End Get
        End Property
        
        Public ReadOnly Property EntroD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD12
            End Get
        End Property
        
        Public ReadOnly Property OltreD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD12
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D12
            End Get
        End Property
        
        Public ReadOnly Property D12DaContabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD12DaContab
            End Get
        End Property
        
        Public ReadOnly Property D12DaImposteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD12DaImposte
            End Get
        End Property
        
        Public ReadOnly Property D13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD13
            End Get
        End Property
        
        Public ReadOnly Property VarD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD13
            End Get
        End Property
        
        Public ReadOnly Property EntroD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD13
            End Get
        End Property
        
        Public ReadOnly Property OltreD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD13
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D13
            End Get
        End Property
        
        Public ReadOnly Property D14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD14
            End Get
        End Property
        
        Public ReadOnly Property VarD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD14
            End Get
        End Property
        
        Public ReadOnly Property EntroD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD14
            End Get
        End Property
        
        Public ReadOnly Property OltreD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD14
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D14
            End Get
        End Property
        
        Public ReadOnly Property DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD
            End Get
        End Property
        
        Public ReadOnly Property VarDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD
            End Get
        End Property
        
        Public ReadOnly Property EntroDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD
            End Get
        End Property
        
        Public ReadOnly Property OltreDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD
            End Get
        End Property
        
        Public ReadOnly Property Oltre5DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D
            End Get
        End Property
        
        Public ReadOnly Property CommentoVarDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoVarD
            End Get
        End Property
        
        Public ReadOnly Property IntroDAreaGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroDAreaGeo
            End Get
        End Property
        
        Public ReadOnly Property Q_D1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D1
            End Get
        End Property
        
        Public ReadOnly Property Q_D2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D2
            End Get
        End Property
        
        Public ReadOnly Property Q_D3GeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D3Geo
            End Get
        End Property
        
        Public ReadOnly Property Q_D4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D4
            End Get
        End Property
        
        Public ReadOnly Property Q_D5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D5
            End Get
        End Property
        
        Public ReadOnly Property Q_D6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D6
            End Get
        End Property
        
        Public ReadOnly Property Q_D7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D7
            End Get
        End Property
        
        Public ReadOnly Property Q_D8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D8
            End Get
        End Property
        
        Public ReadOnly Property Q_D9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D9
            End Get
        End Property
        
        Public ReadOnly Property Q_D10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D10
            End Get
        End Property
        
        Public ReadOnly Property Q_D11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D11
            End Get
        End Property
        
        Public ReadOnly Property Q_D11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D11b
            End Get
        End Property
        
        Public ReadOnly Property Q_D12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D12
            End Get
        End Property
        
        Public ReadOnly Property Q_D13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D13
            End Get
        End Property
        
        Public ReadOnly Property Q_D14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D14
            End Get
        End Property
        
        Public ReadOnly Property CommentoDAreaGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoDAreaGeo
            End Get
        End Property
        
        Public ReadOnly Property IntroDGaranzieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroDGaranzie
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD1
            End Get
        End Property
        
        Public ReadOnly Property PegniD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD1
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD1
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD1
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD1
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD2
            End Get
        End Property
        
        Public ReadOnly Property PegniD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD2
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD2
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD2
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD2
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD3
            End Get
        End Property
        
        Public ReadOnly Property PegniD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD3
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD3
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD3
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD3
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD4
            End Get
        End Property
        
        Public ReadOnly Property PegniD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD4
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD4
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD4
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD4
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD5
            End Get
        End Property
        
        Public ReadOnly Property PegniD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD5
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD5
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD5
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD5
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD6
            End Get
        End Property
        
        Public ReadOnly Property PegniD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD6
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD6
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD6
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD6
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD7
            End Get
        End Property
        
        Public ReadOnly Property PegniD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD7
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD7
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD7
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD7
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD8
            End Get
        End Property
        
        Public ReadOnly Property PegniD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD8
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD8
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD8
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD8
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD9
            End Get
        End Property
        
        Public ReadOnly Property PegniD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD9
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD9
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD9
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD9
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD10
            End Get
        End Property
        
        Public ReadOnly Property PegniD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD10
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD10
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD10
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD10
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD11
            End Get
        End Property
        
        Public ReadOnly Property PegniD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD11
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD11
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD11
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD11
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD11b
            End Get
        End Property
        
        Public ReadOnly Property PegniD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD11b
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD11b
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD11b
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD11b
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD12
            End Get
        End Property
        
        Public ReadOnly Property PegniD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD12
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD12
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD12
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD12
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD13
            End Get
        End Property
        
        Public ReadOnly Property PegniD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD13
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD13
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD13
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD13
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD14
            End Get
        End Property
        
        Public ReadOnly Property PegniD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD14
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD14
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD14
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD14
            End Get
        End Property
        
        Public ReadOnly Property IpotecheDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD
            End Get
        End Property
        
        Public ReadOnly Property PegniDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD
            End Get
        End Property
        
        Public ReadOnly Property TotGaraDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD
            End Get
        End Property
        
        Public ReadOnly Property NoGaraDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD
            End Get
        End Property
        
        Public ReadOnly Property IpotecheDAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheDAbb
            End Get
        End Property
        
        Public ReadOnly Property PegniDAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniDAbb
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiDAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiDAbb
            End Get
        End Property
        
        Public ReadOnly Property TotGaraDAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraDAbb
            End Get
        End Property
        
        Public ReadOnly Property NoGaraDAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraDAbb
            End Get
        End Property
        
        Public ReadOnly Property CommentoDGaranzieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoDGaranzie
            End Get
        End Property
        
        Public ReadOnly Property IntroDRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroDRetro
            End Get
        End Property
        
        Public ReadOnly Property DRetroBancheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroBanche
            End Get
        End Property
        
        Public ReadOnly Property DRetroAlFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroAlFin
            End Get
        End Property
        
        Public ReadOnly Property DRetroVsFoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroVsFo
            End Get
        End Property
        
        Public ReadOnly Property DRetroVsContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroVsContr
            End Get
        End Property
        
        Public ReadOnly Property DRetroVsCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroVsColl
            End Get
        End Property
        
        Public ReadOnly Property DRetroVsAntiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroVsAnti
            End Get
        End Property
        
        Public ReadOnly Property DRetroVsConControllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroVsConControll
            End Get
        End Property
        
        Public ReadOnly Property DRetroAltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroAltri
            End Get
        End Property
        
        Public ReadOnly Property DRetroTotaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroTotale
            End Get
        End Property
        
        Public ReadOnly Property CommentoDRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoDRetro
            End Get
        End Property
        
        Public ReadOnly Property IntroFinaSociColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroFinaSoci
            End Get
        End Property
        
        Public ReadOnly Property Q_D3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D3
            End Get
        End Property
        
        Public ReadOnly Property QuotaPostScaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuotaPostSca
            End Get
        End Property
        
        Public ReadOnly Property CommentoFinaSociColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoFinaSoci
            End Get
        End Property
        
        Public ReadOnly Property CommentoDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoD
            End Get
        End Property
        
        Public ReadOnly Property IntroEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroE
            End Get
        End Property
        
        Public ReadOnly Property RateiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRatei
            End Get
        End Property
        
        Public ReadOnly Property VarRateiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarRatei
            End Get
        End Property
        
        Public ReadOnly Property AltriRiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriRisc
            End Get
        End Property
        
        Public ReadOnly Property VarAltriRiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAltriRisc
            End Get
        End Property
        
        Public ReadOnly Property EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE
            End Get
        End Property
        
        Public ReadOnly Property Q_EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_E
            End Get
        End Property
        
        Public ReadOnly Property VarEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarE
            End Get
        End Property
        
        Public ReadOnly Property IncludiDettEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiDettE
            End Get
        End Property
        
        Public ReadOnly Property TotDettEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettE
            End Get
        End Property
        
        Public ReadOnly Property Q_TotDettEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettE
            End Get
        End Property
        
        Public ReadOnly Property CommentoEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoE
            End Get
        End Property
        
        Public ReadOnly Property CommentoPassivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoPassivo
            End Get
        End Property
        
        Public ReadOnly Property CommentoCOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCO
            End Get
        End Property
        
        Public ReadOnly Property CapSoc01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapSoc01
            End Get
        End Property
        
        Public ReadOnly Property CapSoc02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapSoc02
            End Get
        End Property
        
        Public ReadOnly Property RisLeg01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisLeg01
            End Get
        End Property
        
        Public ReadOnly Property RisLeg02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisLeg02
            End Get
        End Property
        
        Public ReadOnly Property AltreRis01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreRis01
            End Get
        End Property
        
        Public ReadOnly Property AltreRis02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreRis02
            End Get
        End Property
        
        Public ReadOnly Property UtPerd01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtPerd01
            End Get
        End Property
        
        Public ReadOnly Property UtPerd02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtPerd02
            End Get
        End Property
        
        Public ReadOnly Property RisNetto01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisNetto01
            End Get
        End Property
        
        Public ReadOnly Property RisNetto02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisNetto02
            End Get
        End Property
        
        Public ReadOnly Property PatrNettoTer02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPatrNettoTer02
            End Get
        End Property
        
        Public ReadOnly Property Totale01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotale01
            End Get
        End Property
        
        Public ReadOnly Property Totale02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotale02
            End Get
        End Property
        
        Public ReadOnly Property ElimPartCons01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimPartCons01
            End Get
        End Property
        
        Public ReadOnly Property ElimPartCons02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimPartCons02
            End Get
        End Property
        
        Public ReadOnly Property ElimDiffVal01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimDiffVal01
            End Get
        End Property
        
        Public ReadOnly Property ElimDiffVal02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimDiffVal02
            End Get
        End Property
        
        Public ReadOnly Property ElimDiv01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimDiv01
            End Get
        End Property
        
        Public ReadOnly Property ElimDiv02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimDiv02
            End Get
        End Property
        
        Public ReadOnly Property ElimCess01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimCess01
            End Get
        End Property
        
        Public ReadOnly Property ElimCess02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimCess02
            End Get
        End Property
        
        Public ReadOnly Property AltreVar01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreVar01
            End Get
        End Property
        
        Public ReadOnly Property AltreVar02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreVar02
            End Get
        End Property
        
        Public ReadOnly Property ArrEuro01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcArrEuro01
            End Get
        End Property
        
        Public ReadOnly Property ArrEuro02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcArrEuro02
            End Get
        End Property
        
        Public ReadOnly Property PatrNetto01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPatrNetto01
            End Get
        End Property
        
        Public ReadOnly Property PatrNetto02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPatrNetto02
            End Get
        End Property
        
        Public ReadOnly Property BilConsolidato01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBilConsolidato01
            End Get
        End Property
        
        Public ReadOnly Property BilConsolidato02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBilConsolidato02
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC1
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC1
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC1
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC1
            End Get
        End Property
        
        Public ReadOnly Property PerdEsCorC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC1
            End Get
        End Property
        
        Public ReadOnly Property DividendiC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC1
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC1
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC1
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC1
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC1
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC2
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC2
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC2
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC2
            End Get
        End Property
        
        Public ReadOnly Property PerdEsCorC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC2
            End Get
        End Property
        
        Public ReadOnly Property DividendiC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC2
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC2
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC2
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC2
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC2
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC3
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC3
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC3
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC3
            End Get
        End Property
        
        Public ReadOnly Property PerdEsCorC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC3
            End Get
        End Property
        
        Public ReadOnly Property DividendiC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC3
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC3
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC3
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC3
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC3
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC4
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC4
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC4
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC4
            End Get
        End Property
        
        Public ReadOnly Property PerdEsCorC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC4
            End Get
        End Property
        
        Public ReadOnly Property DividendiC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC4
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC4
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC4
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC4
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC4
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC5
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC5
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC5
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC5
            End Get
        End Property
        
    End Class
    
End Class
