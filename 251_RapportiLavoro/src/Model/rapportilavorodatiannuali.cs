/*
 * Stores one yearly set of nullable amounts, month counts and instalment counts for a record
 * linked by IdRapportoLavoro and Anno, with IDataErrorInfo reporting when either key is missing.
 * Each setter writes its field and passes the property's name to the inherited OnPropertyChanged,
 * even when the value does not change. The CifreIntere and CifreDecimali attributes sit on most
 * amounts, but no setter reads them, and the last group of properties, from StatoEstero on,
 * carries none at all. Only the two keys are validated; the indexer recomputes the inherited
 * IsValid flag over both on every call.
 */
using Libreria;
using System.ComponentModel;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// A new instance has Anno and IdRapportoLavoro at 0, so it reads as invalid until both are
    /// set.
    /// </summary>
    public class Rapportilavorodatiannuali : ZENRELORModel, IDataErrorInfo
    {

        /// <summary>
        /// Id is not validated, so 0 is accepted; it is separate from IdRapportoLavoro.
        /// </summary>
        private int id;
        /// <summary>
        /// IdRapportoLavoro and Anno are the only required values; as plain ints they are never
        /// null, only 0 when unset.
        /// </summary>
        private int idrapportolavoro;
        private int anno;
        /// <summary>
        /// Every value from here on is nullable, so null means not entered and is distinct from an
        /// entered 0.
        /// </summary>
        private decimal? accantonamentoannoprecedente;
        /// <summary>
        /// FerieResidue and PermessiResidui take CifreIntere(4) rather than the 6 used by most
        /// amounts around them.
        /// </summary>
        private decimal? ferieresidue;
        private decimal? permessiresidui;
        /// <summary>
        /// ImponibileAnnoPrecedente and Imponibile2AnniPrecedenti are independent nullable amounts
        /// with identical CifreIntere(6) and CifreDecimali(2) tags.
        /// </summary>
        private decimal? imponibileannoprecedente;
        private decimal? imponibile2anniprecedenti;
        /// <summary>
        /// AnticipiTfr, RitenuteAnticipiTfr, AccontiTfr and RitenuteAccontiTfr are four separate
        /// nullable amounts; nothing here derives one from another or checks one against another.
        /// </summary>
        private decimal? anticipitfr;
        private decimal? ritenuteanticipitfr;
        private decimal? accontitfr;
        private decimal? ritenuteaccontitfr;
        /// <summary>
        /// The four Accantonamento amounts besides AccantonamentoAnnoPrecedente are stored
        /// independently and are not summed or compared in this class.
        /// </summary>
        private decimal? accantonamentoazienda;
        private decimal? accantonamentofondi;
        private decimal? accantonamentotesoreria;
        private decimal? accantonamentosolidarieta;
        /// <summary>
        /// RivalutazioniNetteAssoggettate is one more nullable amount with the same 6 and 2 digit
        /// tags; it is not validated.
        /// </summary>
        private decimal? rivalutazioninetteassoggettate;
        /// <summary>
        /// MesiAnzianita2001TempoPieno is int? and takes whole months, while the two TempoParziale
        /// values are decimal? with CifreDecimali(3), so they can hold fractions such as 7.5.
        /// </summary>
        private int? mesianzianita2001tempopieno;
        private decimal? mesianzianita2001tempoparziale;
        private decimal? mesianzianita2001tempoparzialeutili;
        /// <summary>
        /// Each Addizionale amount is paired with a Rate int? count; the two are stored separately,
        /// so an amount with a null or 0 count is accepted.
        /// </summary>
        private decimal? addizionaleregionaleannoprecedente;
        private int? rateaddizionaleregionaleannoprecedente;
        private decimal? addizionalecomunaleannoprecedente;
        private int? rateaddizionalecomunaleannoprecedente;
        /// <summary>
        /// AccontoAddizionaleComunale with RateAccontoAddizionaleComunale is a third
        /// amount-and-count pair, handled the same way.
        /// </summary>
        private decimal? accontoaddizionalecomunale;
        private int? rateaccontoaddizionalecomunale;
        /// <summary>
        /// MesiQuattordicesima uses CifreIntere(2) with CifreDecimali(3), the narrowest integer
        /// part in this class.
        /// </summary>
        private decimal? mesiquattordicesima;
        /// <summary>
        /// StatoEstero is a free string with no LunghezzaMax attribute and no check in the indexer.
        /// </summary>
        private string statoestero;
        private decimal? redditoestero;
        private decimal? impostaestero;
        /// <summary>
        /// The two ImpostaSostitutiva amounts are separate nullable values; no total is derived
        /// from them here.
        /// </summary>
        private decimal? impostasostitutivaacconto;
        private decimal? impostasostitutivasaldo;
        /// <summary>
        /// BonusDL32020AnnoPrecedente and RateBonusDL32020AnnoPrecedente follow the same
        /// amount-and-count pattern as the Addizionale pairs, without digit attributes.
        /// </summary>
        private decimal? bonusdl32020annoprecedente;
        private int? ratebonusdl32020annoprecedente;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdRapportoLavoro
        {
            get { return idrapportolavoro; }
            set
            {
                idrapportolavoro = value;
                OnPropertyChanged("IdRapportoLavoro");
            }
        }
        public int Anno
        {
            get { return anno; }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoAnnoPrecedente
        {
            get { return accantonamentoannoprecedente; }
            set
            {
                accantonamentoannoprecedente = value;
                OnPropertyChanged("AccantonamentoAnnoPrecedente");
            }
        }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? FerieResidue
        {
            get { return ferieresidue; }
            set
            {
                ferieresidue = value;
                OnPropertyChanged("FerieResidue");
            }
        }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? PermessiResidui
        {
            get { return permessiresidui; }
            set
            {
                permessiresidui = value;
                OnPropertyChanged("PermessiResidui");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImponibileAnnoPrecedente
        {
            get { return imponibileannoprecedente; }
            set
            {
                imponibileannoprecedente = value;
                OnPropertyChanged("ImponibileAnnoPrecedente");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Imponibile2AnniPrecedenti
        {
            get { return imponibile2anniprecedenti; }
            set
            {
                imponibile2anniprecedenti = value;
                OnPropertyChanged("Imponibile2AnniPrecedenti");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AnticipiTfr
        {
            get { return anticipitfr; }
            set
            {
                anticipitfr = value;
                OnPropertyChanged("AnticipiTfr");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteAnticipiTfr
        {
            get { return ritenuteanticipitfr; }
            set
            {
                ritenuteanticipitfr = value;
                OnPropertyChanged("RitenuteAnticipiTfr");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccontiTfr
        {
            get { return accontitfr; }
            set
            {
                accontitfr = value;
                OnPropertyChanged("AccontiTfr");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteAccontiTfr
        {
            get { return ritenuteaccontitfr; }
            set
            {
                ritenuteaccontitfr = value;
                OnPropertyChanged("RitenuteAccontiTfr");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoAzienda
        {
            get { return accantonamentoazienda; }
            set
            {
                accantonamentoazienda = value;
                OnPropertyChanged("AccantonamentoAzienda");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoFondi
        {
            get { return accantonamentofondi; }
            set
            {
                accantonamentofondi = value;
                OnPropertyChanged("AccantonamentoFondi");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoTesoreria
        {
            get { return accantonamentotesoreria; }
            set
            {
                accantonamentotesoreria = value;
                OnPropertyChanged("AccantonamentoTesoreria");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoSolidarieta
        {
            get { return accantonamentosolidarieta; }
            set
            {
                accantonamentosolidarieta = value;
                OnPropertyChanged("AccantonamentoSolidarieta");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RivalutazioniNetteAssoggettate
        {
            get { return rivalutazioninetteassoggettate; }
            set
            {
                rivalutazioninetteassoggettate = value;
                OnPropertyChanged("RivalutazioniNetteAssoggettate");
            }
        }
        public int? MesiAnzianita2001TempoPieno
        {
            get { return mesianzianita2001tempopieno; }
            set
            {
                mesianzianita2001tempopieno = value;
                OnPropertyChanged("MesiAnzianita2001TempoPieno");
            }
        }
        /// <summary>
        /// The TempoParziale properties carry CifreIntere(3) and CifreDecimali(3); the setter keeps
        /// whatever decimal is assigned and rounds nothing.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(3)]
        public decimal? MesiAnzianita2001TempoParziale
        {
            get { return mesianzianita2001tempoparziale; }
            set
            {
                mesianzianita2001tempoparziale = value;
                OnPropertyChanged("MesiAnzianita2001TempoParziale");
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(3)]
        public decimal? MesiAnzianita2001TempoParzialeUtili
        {
            get { return mesianzianita2001tempoparzialeutili; }
            set
            {
                mesianzianita2001tempoparzialeutili = value;
                OnPropertyChanged("MesiAnzianita2001TempoParzialeUtili");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AddizionaleRegionaleAnnoPrecedente
        {
            get { return addizionaleregionaleannoprecedente; }
            set
            {
                addizionaleregionaleannoprecedente = value;
                OnPropertyChanged("AddizionaleRegionaleAnnoPrecedente");
            }
        }
        /// <summary>
        /// Rate counts are int?, so a null count is distinct from 0; no setter checks that they are
        /// positive.
        /// </summary>
        public int? RateAddizionaleRegionaleAnnoPrecedente
        {
            get { return rateaddizionaleregionaleannoprecedente; }
            set
            {
                rateaddizionaleregionaleannoprecedente = value;
                OnPropertyChanged("RateAddizionaleRegionaleAnnoPrecedente");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AddizionaleComunaleAnnoPrecedente
        {
            get { return addizionalecomunaleannoprecedente; }
            set
            {
                addizionalecomunaleannoprecedente = value;
                OnPropertyChanged("AddizionaleComunaleAnnoPrecedente");
            }
        }
        public int? RateAddizionaleComunaleAnnoPrecedente
        {
            get { return rateaddizionalecomunaleannoprecedente; }
            set
            {
                rateaddizionalecomunaleannoprecedente = value;
                OnPropertyChanged("RateAddizionaleComunaleAnnoPrecedente");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccontoAddizionaleComunale
        {
            get { return accontoaddizionalecomunale; }
            set
            {
                accontoaddizionalecomunale = value;
                OnPropertyChanged("AccontoAddizionaleComunale");
            }
        }
        public int? RateAccontoAddizionaleComunale
        {
            get { return rateaccontoaddizionalecomunale; }
            set
            {
                rateaccontoaddizionalecomunale = value;
                OnPropertyChanged("RateAccontoAddizionaleComunale");
            }
        }
        [CifreIntere(2)]
        [CifreDecimali(3)]
        public decimal? MesiQuattordicesima
        {
            get { return mesiquattordicesima; }
            set
            {
                mesiquattordicesima = value;
                OnPropertyChanged("MesiQuattordicesima");
            }
        }
        public string StatoEstero
        {
            get { return statoestero; }
            set
            {
                statoestero = value;
                OnPropertyChanged("StatoEstero");
            }
        }
        /// <summary>
        /// RedditoEstero and ImpostaEstero are a plain pair of nullable amounts with no digit
        /// attributes and no relation checked between them.
        /// </summary>
        public decimal? RedditoEstero
        {
            get { return redditoestero; }
            set
            {
                redditoestero = value;
                OnPropertyChanged("RedditoEstero");
            }
        }
        public decimal? ImpostaEstero
        {
            get { return impostaestero; }
            set
            {
                impostaestero = value;
                OnPropertyChanged("ImpostaEstero");
            }
        }
        public decimal? ImpostaSostitutivaAcconto
        {
            get { return impostasostitutivaacconto; }
            set
            {
                impostasostitutivaacconto = value;
                OnPropertyChanged("ImpostaSostitutivaAcconto");
            }
        }
        public decimal? ImpostaSostitutivaSaldo
        {
            get { return impostasostitutivasaldo; }
            set
            {
                impostasostitutivasaldo = value;
                OnPropertyChanged("ImpostaSostitutivaSaldo");
            }
        }
        public decimal? BonusDL32020AnnoPrecedente
        {
            get { return bonusdl32020annoprecedente; }
            set
            {
                bonusdl32020annoprecedente = value;
                OnPropertyChanged("BonusDL32020AnnoPrecedente");
            }
        }
        public int? RateBonusDL32020AnnoPrecedente
        {
            get { return ratebonusdl32020annoprecedente; }
            set
            {
                ratebonusdl32020annoprecedente = value;
                OnPropertyChanged("RateBonusDL32020AnnoPrecedente");
            }
        }

        #region REGOLE DI VALIDAZIONE DEI DATI
        /// <summary>
        /// Error always returns null, so only the indexer produces messages.
        /// </summary>
        public string Error { get { return null; } }

        /// <summary>
        /// Example: with IdRapportoLavoro 12 and Anno 0, asking for "IdRapportoLavoro" returns null
        /// while IsValid ends false; asking for "Anno" returns "Campo obbligatorio".
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid starts true on each call and is only lowered below, so its final value
                // reflects both checks whatever column was asked.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string erroreReturn = null;
                // IdRapportoLavoro 0 is the unset default; a negative id passes this check.
                if (IdRapportoLavoro == 0)
                {
                    IsValid = false;
                    // The message is kept only for the matching column; the comparison is ordinal
                    // and case-sensitive, so "idrapportolavoro" gets null.
                    if (columnName == "IdRapportoLavoro")
                        erroreReturn = errore;
                }
                // Anno is checked only against 0; other values, including negatives, leave IsValid
                // unchanged.
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno")
                        erroreReturn = errore;
                }
                // Columns other than these two always get null.
                return erroreReturn;
            }
        }
        #endregion
    }
}
