/*
 * Plain data holders with no base class, so none of them raises change notices. DatoElenco is one
 * row: a code, a period and three nullable amounts. DatoDichiarazione holds nullable counts and
 * tri-state flags next to a non-nullable Id and two plain booleans. TotaliLD holds a name, a
 * fiscal code and a set of nullable totals behind explicit backing fields.
 */
using Libreria;

namespace DichiarazioniAnnuali.Model
{
    /// <summary>
    /// The amounts are nullable, so a row whose amount was never filled holds null rather than 0.
    /// Any sum over rows must handle null.
    /// </summary>
    public class DatoElenco
    {
        public string Codice { get; set; }
        public string Periodo { get; set; }
        public decimal? Ritenute { get; set; }
        public decimal? Scomputo { get; set; }
        public decimal? Versato { get; set; }
    }

    /// <summary>
    /// The sw flags are bool?, so each can be true, false or unset. swCU and Selezionato are plain
    /// bool and start as false.
    /// </summary>
    public class DatoDichiarazione
    {
        public string RagionprineVane { get; set; }
        public int? NumeroLD { get; set; }
        public int? NumeroLA { get; set; }
        public bool? swST { get; set; }
        public bool? swSV { get; set; }
        public bool? swSX { get; set; }
        public bool? swSS { get; set; }
        public bool? swSY { get; set; }
        /// <summary>
        /// Id is a non-nullable int and reads as 0 until it is assigned. A 0 here cannot be told
        /// apart from an id of zero.
        /// </summary>
        public int Id { get; set; }
        public string CodiceFiscaleAltroSoggetto { get; set; }
        public bool swCU { get; set; }
        public bool Selezionato { get; set; }
    }

    /// <summary>
    /// Each backing field is only read and written through its property, so these behave like
    /// auto-properties. Changes to them notify no bound view.
    /// </summary>
    public class TotaliLD
    {
        private string percipiente;
        public string Percipiente { get { return percipiente; } set { percipiente = value; } }
        private string codicefiscale;
        /// <summary>
        /// The property is named CodiceFIscale with a capital I. Any binding or column mapping done
        /// by name must use that exact casing to find it.
        /// </summary>
        public string CodiceFIscale { get { return codicefiscale; } set { codicefiscale = value; } }
        private decimal? imponibileirpef;
        public decimal? ImponibileIrpef { get { return imponibileirpef; } set { imponibileirpef = value; } }
        /// <summary>
        /// ImponibileIrpefTD is an auto-property with no backing field, unlike bridator neighbours.
        /// </summary>
        public decimal? ImponibileIrpefTD { get; set; }
        private decimal? ritenute;
        public decimal? Ritenute { get { return ritenute; } set { ritenute = value; } }
        private decimal? addreg;
        public decimal? AddReg { get { return addreg; } set { addreg = value; } }
        private decimal? addregcessati;
        public decimal? AddRegCessati { get { return addregcessati; } set { addregcessati = value; } }
        private decimal? addregtrat;
        public decimal? AddRegTrat { get { return addregtrat; } set { addregtrat = value; } }
        private decimal? addcomtrat;
        public decimal? AddComTrat { get { return addcomtrat; } set { addcomtrat = value; } }
        private decimal? accaddcom;
        public decimal? AccAddCom { get { return accaddcom; } set { accaddcom = value; } }
        private decimal? addcomcessati;
        public decimal? AddComCessati { get { return addcomcessati; } set { addcomcessati = value; } }
        private decimal? saldoaddcom;
        public decimal? SaldoAddCom { get { return saldoaddcom; } set { saldoaddcom = value; } }
        private decimal? irpeftfr;
        public decimal? IrpefTFR { get { return irpeftfr; } set { irpeftfr = value; } }
        private decimal? ctrinps;
        public decimal? CtrINPS { get { return ctrinps; } set { ctrinps = value; } }
        private decimal? impostasostitutiva;
        public decimal? ImpostaSostitutiva { get { return impostasostitutiva; } set { impostasostitutiva = value; } }

    }
}
