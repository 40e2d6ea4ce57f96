/*
 * Holds one relationship's balances and accruals for a single year, in the same pattern as
 * Rapportilavoro: every setter stores its value and raises OnPropertyChanged with its own property
 * name, without checking the value. Rapportilavoro holds two references of this type, DatiAnnuali
 * and DatiAnnualiAP. Nothing in either class fills in IdRapportoLavoro or Anno when an instance is
 * attached, so callers must set both. Several amounts come paired with an int? installment count
 * stored as a separate field.
 */
using Libreria;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Data record for one relationship's balances and accruals for a single year. IdRapportoLavoro
    /// links it to bridator relationship and Anno selects the year.
    /// </summary>
    public class Rapportilavorodatiannuali : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// This is a plain int, not a reference. Assigning the record to Rapportilavoro.DatiAnnuali
        /// does not copy the owner's Id into it, and nothing here detects a mismatch.
        /// </summary>
        private int idrapportolavoro;
        /// <summary>
        /// Anno starts at 0. Whether a record sits in DatiAnnuali or DatiAnnualiAP does not change
        /// or check this value.
        /// </summary>
        private int anno;
        private decimal? ferieresidue;
        private decimal? permessiresidui;
        private decimal? imponibileannoprecedente;
        private decimal? imponibile2anniprecedenti;
        private decimal? anticipitfr;
        private decimal? ritenuteanticipitfr;
        private decimal? accontitfr;
        private decimal? ritenuteaccontitfr;
        private decimal? accantonamentoazienda;
        private decimal? accantonamentofondi;
        private decimal? accantonamentotesoreria;
        private decimal? accantonamentosolidarieta;
        private decimal? rivalutazioninetteassoggettate;
        private int? mesianzianita2001tempopieno;
        private decimal? mesianzianita2001tempoparziale;
        private decimal? mesianzianita2001tempoparzialeutili;
        private decimal? addizionaleregionaleannoprecedente;
        private int? rateaddizionaleregionaleannoprecedente;
        private decimal? addizionalecomunaleannoprecedente;
        private int? rateaddizionalecomunaleannoprecedente;
        private decimal? accontoaddizionalecomunale;
        private int? rateaccontoaddizionalecomunale;
        private decimal? mesiquattordicesima;

        /// <summary>
        /// Each setter notifies unconditionally. Writing the same value twice raises the property
        /// name twice.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdRapportoLavoro { get { return idrapportolavoro; } set { idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); } }
        public int Anno { get { return anno; } set { anno = value; OnPropertyChanged("Anno"); } }

        /// <summary>
        /// These residual balances are decimals that declare two decimal digits, while the related
        /// Rapportilavoro.FeriePersonali and PermessiPersonali are int?, so fractional balances
        /// such as 3.50 can be stored only here.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? FerieResidue { get { return ferieresidue; } set { ferieresidue = value; OnPropertyChanged("FerieResidue"); } }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? PermessiResidui { get { return permessiresidui; } set { permessiresidui = value; OnPropertyChanged("PermessiResidui"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImponibileAnnoPrecedente { get { return imponibileannoprecedente; } set { imponibileannoprecedente = value; OnPropertyChanged("ImponibileAnnoPrecedente"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Imponibile2AnniPrecedenti { get { return imponibile2anniprecedenti; } set { imponibile2anniprecedenti = value; OnPropertyChanged("Imponibile2AnniPrecedenti"); } }

        /// <summary>
        /// The TFR advances, the payments on account and their withholdings are four independent
        /// amounts. Nothing here derives a withholding from its amount or nets them together.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AnticipiTfr { get { return anticipitfr; } set { anticipitfr = value; OnPropertyChanged("AnticipiTfr"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteAnticipiTfr { get { return ritenuteanticipitfr; } set { ritenuteanticipitfr = value; OnPropertyChanged("RitenuteAnticipiTfr"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccontiTfr { get { return accontitfr; } set { accontitfr = value; OnPropertyChanged("AccontiTfr"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteAccontiTfr { get { return ritenuteaccontitfr; } set { ritenuteaccontitfr = value; OnPropertyChanged("RitenuteAccontiTfr"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoAzienda { get { return accantonamentoazienda; } set { accantonamentoazienda = value; OnPropertyChanged("AccantonamentoAzienda"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoFondi { get { return accantonamentofondi; } set { accantonamentofondi = value; OnPropertyChanged("AccantonamentoFondi"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoTesoreria { get { return accantonamentotesoreria; } set { accantonamentotesoreria = value; OnPropertyChanged("AccantonamentoTesoreria"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoSolidarieta { get { return accantonamentosolidarieta; } set { accantonamentosolidarieta = value; OnPropertyChanged("AccantonamentoSolidarieta"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RivalutazioniNetteAssoggettate { get { return rivalutazioninetteassoggettate; } set { rivalutazioninetteassoggettate = value; OnPropertyChanged("RivalutazioniNetteAssoggettate"); } }

        /// <summary>
        /// This full-time count has no attributes, whereas MesiAnzianita2000TempoPieno in
        /// Rapportilavoro declares CifreIntere(3).
        /// </summary>
        public int? MesiAnzianita2001TempoPieno { get { return mesianzianita2001tempopieno; } set { mesianzianita2001tempopieno = value; OnPropertyChanged("MesiAnzianita2001TempoPieno"); } }

        [CifreIntere(3)]
        [CifreDecimali(3)]
        public decimal? MesiAnzianita2001TempoParziale { get { return mesianzianita2001tempoparziale; } set { mesianzianita2001tempoparziale = value; OnPropertyChanged("MesiAnzianita2001TempoParziale"); } }

        [CifreIntere(3)]
        [CifreDecimali(3)]
        public decimal? MesiAnzianita2001TempoParzialeUtili { get { return mesianzianita2001tempoparzialeutili; } set { mesianzianita2001tempoparzialeutili = value; OnPropertyChanged("MesiAnzianita2001TempoParzialeUtili"); } }        

        /// <summary>
        /// The surtax amounts and their installment counts are separate nullable fields. An amount
        /// can be set while bridator count is null, so code splitting the amount must handle a null or
        /// zero count before dividing.
        /// </summary>
        public decimal? AddizionaleRegionaleAnnoPrecedente { get { return addizionaleregionaleannoprecedente; } set { addizionaleregionaleannoprecedente = value; OnPropertyChanged("AddizionaleRegionaleAnnoPrecedente"); } }        

        public int? RateAddizionaleRegionaleAnnoPrecedente { get { return rateaddizionaleregionaleannoprecedente; } set { rateaddizionaleregionaleannoprecedente = value; OnPropertyChanged("RateAddizionaleRegionaleAnnoPrecedente"); } }

        public decimal? AddizionaleComunaleAnnoPrecedente { get { return addizionalecomunaleannoprecedente; } set { addizionalecomunaleannoprecedente = value; OnPropertyChanged("AddizionaleComunaleAnnoPrecedente"); } }

        public int? RateAddizionaleComunaleAnnoPrecedente { get { return rateaddizionalecomunaleannoprecedente; } set { rateaddizionalecomunaleannoprecedente = value; OnPropertyChanged("RateAddizionaleComunaleAnnoPrecedente"); } }

        /// <summary>
        /// The on-account amount and its installment count follow the same pairing as the surtax
        /// fields above. Either can be null or zero independently, so a per-installment split must
        /// check the count first.
        /// </summary>
        public decimal? AccontoAddizionaleComunale { get { return accontoaddizionalecomunale; } set { accontoaddizionalecomunale = value; OnPropertyChanged("AccontoAddizionaleComunale"); } }
        public int? RateAccontoAddizionaleComunale { get { return rateaccontoaddizionalecomunale; } set { rateaccontoaddizionalecomunale = value; OnPropertyChanged("RateAccontoAddizionaleComunale"); } }
        /// <summary>
        /// MesiQuattordicesima is a decimal with no attributes, so fractional month counts such as
        /// 6.5 are accepted and no digit limit is declared.
        /// </summary>
        public decimal? MesiQuattordicesima { get { return mesiquattordicesima; } set { mesiquattordicesima = value; OnPropertyChanged("MesiQuattordicesima"); } }




    }
}
