/*
 * Holds one monthly worker record: identifiers, Anno and Mese, many nullable decimal hour and
 * amount values, flags, short string codes and a Dipendente reference. Each property stores its
 * value in a backing field, and its setter then calls the base class's OnPropertyChanged with the
 * property's name. Several strings and decimals carry LunghezzaMax, CifreIntere and CifreDecimali
 * attributes with numeric arguments, but nothing in this class reads them. Validation goes through
 * IDataErrorInfo. Error always returns null, and the indexer recomputes IsValid over five required
 * fields on every call but returns a message only for the column asked about.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace Edilizia.Model
{
    /// <summary>
    /// Each instance pairs scalar values with one Dipendente reference. Its int Id has the same
    /// type as the IdDatiEdiliLavoratore fields that the cantiere, malattia and recupprevcompl
    /// models in this document declare.
    /// </summary>
    public class Datiedililavoratore : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;

        /// <summary>
        /// Id is not among the checked fields, so an Id of 0, which is what a new instance starts
        /// with, never clears IsValid on its own.
        /// </summary>
        public int Id
        {
            get { return id; }
            // Setters don't compare the old and new value, so assigning the current value again
            // still raises a notification. The name passed is a literal string and must be changed
            // along with the property if it is renamed.
            set { id = value; base.OnPropertyChanged("Id"); }
        }
        private short idazienda;
        /// <summary>
        /// IdAzienda is a short, unlike the other ids, so it holds values from -32768 to 32767. The
        /// indexer treats 0 as missing.
        /// </summary>
        public short IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; base.OnPropertyChanged("IdAzienda"); }
        }
        /// <summary>
        /// IdEnte defaults to 0, which the indexer treats as missing until a value is assigned.
        /// </summary>
        private int idente;

        public int IdEnte
        {
            get { return idente; }
            set { idente = value; base.OnPropertyChanged("IdEnte"); }
        }
        private int anno;

        /// <summary>
        /// Anno and Mese are checked only against 0. The indexer accepts any other int, such as
        /// Mese 13 or a negative Anno.
        /// </summary>
        public int Anno
        {
            get { return anno; }
            set { anno = value; base.OnPropertyChanged("Anno"); }
        }
        private int mese;

        public int Mese
        {
            get { return mese; }
            set { mese = value; base.OnPropertyChanged("Mese"); }
        }
        private bool lavoratorefuoriprovincia;

        /// <summary>
        /// As a plain bool this starts false on a new instance, and the indexer counts false as
        /// missing, so IsValid stays false until it is set to true.
        /// </summary>
        public bool LavoratoreFuoriProvincia
        {
            get { return lavoratorefuoriprovincia; }
            set { lavoratorefuoriprovincia = value; base.OnPropertyChanged("LavoratoreFuoriProvincia"); }
        }
        private string altracassa;

        /// <summary>
        /// The setter stores the string whatever its length. The attribute's argument 4 is metadata
        /// that this class never reads.
        /// </summary>
        [LunghezzaMax(4)]
        public string AltraCassa
        {
            get { return altracassa; }
            set { altracassa = value; base.OnPropertyChanged("AltraCassa"); }
        }
        private decimal? importorimborsocig;

        /// <summary>
        /// As with the other decimal? amounts, null means no value. The setter keeps any decimal,
        /// including negatives or more than two fractional digits, because nothing in this class
        /// checks the attributes.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ImportoRimborsoCIG
        {
            get { return importorimborsocig; }
            set { importorimborsocig = value; base.OnPropertyChanged("ImportoRimborsoCIG"); }
        }
        private int? oretrimestreprecedente;

        /// <summary>
        /// This hour field is an int?, unlike most hour fields here, so it holds whole hours only;
        /// OreInfortunio is the same.
        /// </summary>
        public int? OreTrimestrePrecedente
        {
            get { return oretrimestreprecedente; }
            set { oretrimestreprecedente = value; base.OnPropertyChanged("OreTrimestrePrecedente"); }
        }
        private DateTime? santopatrono;

        /// <summary>
        /// Null when no date has been assigned; the indexer never looks at it.
        /// </summary>
        public DateTime? SantoPatrono
        {
            get { return santopatrono; }
            set { santopatrono = value; base.OnPropertyChanged("SantoPatrono"); }
        }
        private string note;

        [LunghezzaMax(140)]
        public string Note
        {
            get { return note; }
            set { note = value; base.OnPropertyChanged("Note"); }
        }
        private int? idrapportolavoro;

        public int? IdRapportoLavoro
        {
            get { return idrapportolavoro; }
            set { idrapportolavoro = value; base.OnPropertyChanged("IdRapportoLavoro"); }
        }
        private decimal? imponibilegnf;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ImponibileGNF
        {
            get { return imponibilegnf; }
            set { imponibilegnf = value; base.OnPropertyChanged("ImponibileGNF"); }
        }
        private decimal? imponibilecontributivo;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ImponibileContributivo
        {
            get { return imponibilecontributivo; }
            set { imponibilecontributivo = value; base.OnPropertyChanged("ImponibileContributivo"); }
        }
        private decimal? imponibilecontrsanz;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ImponibileContrSanz
        {
            get { return imponibilecontrsanz; }
            set { imponibilecontrsanz = value; base.OnPropertyChanged("ImponibileContrSanz"); }
        }
        private decimal? imponibiletfr;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ImponibileTFR
        {
            get { return imponibiletfr; }
            set { imponibiletfr = value; base.OnPropertyChanged("ImponibileTFR"); }
        }
        private decimal? imponibileinps;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ImponibileINPS
        {
            get { return imponibileinps; }
            set { imponibileinps = value; base.OnPropertyChanged("ImponibileINPS"); }
        }
        private decimal? oremalattia;

        /// <summary>
        /// Hour fields use the attribute arguments 3 and 2, where the amount fields use 5 and 2.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreMalattia
        {
            get { return oremalattia; }
            set { oremalattia = value; base.OnPropertyChanged("OreMalattia"); }
        }
        private int? oreinfortunio;

        public int? OreInfortunio
        {
            get { return oreinfortunio; }
            set { oreinfortunio = value; base.OnPropertyChanged("OreInfortunio"); }
        }
        private decimal? orecarenza;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreCarenza
        {
            get { return orecarenza; }
            set { orecarenza = value; base.OnPropertyChanged("OreCarenza"); }
        }
        private decimal? oreferie;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreFerie
        {
            get { return oreferie; }
            set { oreferie = value; base.OnPropertyChanged("OreFerie"); }
        }
        private decimal? orecig;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreCig
        {
            get { return orecig; }
            set { orecig = value; base.OnPropertyChanged("OreCig"); }
        }
        private decimal? orecigaltro;

        /// <summary>
        /// OreCigAltro has no digit attributes, unlike OreCig just above.
        /// </summary>
        public decimal? OreCigAltro
        {
            get { return orecigaltro; }
            set { orecigaltro = value; base.OnPropertyChanged("OreCigAltro"); }
        }
        private decimal? orepermessinonretribuiti;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OrePermessiNonRetribuiti
        {
            get { return orepermessinonretribuiti; }
            set { orepermessinonretribuiti = value; base.OnPropertyChanged("OrePermessiNonRetribuiti"); }
        }
        private decimal? orecongedi;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreCongedi
        {
            get { return orecongedi; }
            set { orecongedi = value; base.OnPropertyChanged("OreCongedi"); }
        }
        private decimal? oreassenzegiustificate;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreAssenzeGiustificate
        {
            get { return oreassenzegiustificate; }
            set { oreassenzegiustificate = value; base.OnPropertyChanged("OreAssenzeGiustificate"); }
        }
        private decimal? accantonamentognf;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoGNF
        {
            get { return accantonamentognf; }
            set { accantonamentognf = value; base.OnPropertyChanged("AccantonamentoGNF"); }
        }
        private decimal? accantonamentognfmalinf;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoGNFMalInf
        {
            get { return accantonamentognfmalinf; }
            set { accantonamentognfmalinf = value; base.OnPropertyChanged("AccantonamentoGNFMalInf"); }
        }
        private decimal? accantonamentoriposiannui;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoRiposiAnnui
        {
            get { return accantonamentoriposiannui; }
            set { accantonamentoriposiannui = value; base.OnPropertyChanged("AccantonamentoRiposiAnnui"); }
        }
        private decimal? accantonamentoferie;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoFerie
        {
            get { return accantonamentoferie; }
            set { accantonamentoferie = value; base.OnPropertyChanged("AccantonamentoFerie"); }
        }
        private decimal? anticipoaccantonamento;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AnticipoAccantonamento
        {
            get { return anticipoaccantonamento; }
            set { anticipoaccantonamento = value; base.OnPropertyChanged("AnticipoAccantonamento"); }
        }
        private bool? adesionefondo;

        /// <summary>
        /// Nullable bools keep three states (null, true and false), and none of them affects
        /// IsValid.
        /// </summary>
        public bool? AdesioneFondo
        {
            get { return adesionefondo; }
            set { adesionefondo = value; base.OnPropertyChanged("AdesioneFondo"); }
        }
        private bool? adesionesilente;

        public bool? AdesioneSilente
        {
            get { return adesionesilente; }
            set { adesionesilente = value; base.OnPropertyChanged("AdesioneSilente"); }
        }
        private string tipoadesione;

        /// <summary>
        /// TipoAdesione and FlagDataAdesione are strings marked with the length argument 1. The
        /// setters still accept longer strings and null.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoAdesione
        {
            get { return tipoadesione; }
            set { tipoadesione = value; base.OnPropertyChanged("TipoAdesione"); }
        }
        private string flagdataadesione;

        [LunghezzaMax(1)]
        public string FlagDataAdesione
        {
            get { return flagdataadesione; }
            set { flagdataadesione = value; base.OnPropertyChanged("FlagDataAdesione"); }
        }
        /// <summary>
        /// ContributoLavoratore, ContributoVolontario, ContributoDitta and QuotaTFR reappear with
        /// the same names and attributes in Datiedilirecupprevcompl. The two classes share no code,
        /// and nothing here copies values between them.
        /// </summary>
        private decimal? contributolavoratore;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ContributoLavoratore
        {
            get { return contributolavoratore; }
            set { contributolavoratore = value; base.OnPropertyChanged("ContributoLavoratore"); }
        }
        private decimal? contributovolontario;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ContributoVolontario
        {
            get { return contributovolontario; }
            set { contributovolontario = value; base.OnPropertyChanged("ContributoVolontario"); }
        }
        private decimal? contributoditta;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ContributoDitta
        {
            get { return contributoditta; }
            set { contributoditta = value; base.OnPropertyChanged("ContributoDitta"); }
        }
        private decimal? quotatfr;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? QuotaTFR
        {
            get { return quotatfr; }
            set { quotatfr = value; base.OnPropertyChanged("QuotaTFR"); }
        }
        private decimal? tfrdaversare;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? TFRDaVersare
        {
            get { return tfrdaversare; }
            set { tfrdaversare = value; base.OnPropertyChanged("TFRDaVersare"); }
        }
        private decimal? tfrgiornilavorabili;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? TFRGiorniLavorabili
        {
            get { return tfrgiornilavorabili; }
            set { tfrgiornilavorabili = value; base.OnPropertyChanged("TFRGiorniLavorabili"); }
        }
        private decimal? tfrimportofap;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? TFRImportoFAP
        {
            get { return tfrimportofap; }
            set { tfrimportofap = value; base.OnPropertyChanged("TFRImportoFAP"); }
        }
        /// <summary>
        /// Livello and Qualifica are strings with the attribute argument 2. Like the other strings
        /// they may be null, which the indexer never checks.
        /// </summary>
        private string livello;

        [LunghezzaMax(2)]
        public string Livello
        {
            get { return livello; }
            set { livello = value; base.OnPropertyChanged("Livello"); }
        }
        private string qualifica;

        [LunghezzaMax(2)]
        public string Qualifica
        {
            get { return qualifica; }
            set { qualifica = value; base.OnPropertyChanged("Qualifica"); }
        }
        /// <summary>
        /// Nullable like IdRapportoLavoro, so either id may be absent independently of the other.
        /// </summary>
        private int? idrapportolavorovariante;

        public int? IdRapportoLavoroVariante
        {
            get { return idrapportolavorovariante; }
            set { idrapportolavorovariante = value; base.OnPropertyChanged("IdRapportoLavoroVariante"); }
        }
        private decimal? contributoprevedi;

        /// <summary>
        /// From here to the end of the class, the decimal? properties carry no digit attributes.
        /// </summary>
        public decimal? ContributoPrevedi
        {
            get { return contributoprevedi; }
            set { contributoprevedi = value; base.OnPropertyChanged("ContributoPrevedi"); }
        }
        private decimal? orepermessi;

        public decimal? OrePermessi
        {
            get { return orepermessi; }
            set { orepermessi = value; base.OnPropertyChanged("OrePermessi"); }
        }
        private decimal? fondosanitarionazionale;

        public decimal? FondoSanitarioNazionale
        {
            get { return fondosanitarionazionale; }
            set { fondosanitarionazionale = value; base.OnPropertyChanged("FondoSanitarioNazionale"); }
        }
        private decimal? orepermessisanzionabili;

        public decimal? OrePermessiSanzionabili
        {
            get { return orepermessisanzionabili; }
            set { orepermessisanzionabili = value; base.OnPropertyChanged("OrePermessiSanzionabili"); }
        }
        private decimal? orealtracassa;

        public decimal? OreAltraCassa
        {
            get { return orealtracassa; }
            set { orealtracassa = value; base.OnPropertyChanged("OreAltraCassa"); }
        }
        #region IDataErrorInfo Membri di

        /// <summary>
        /// Always null, so there is no record-level message; every message comes from the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Each lookup first resets IsValid to true, then re-checks every required field. Any field
        /// that fails clears IsValid, even when a different column was asked for. The message goes
        /// only to the column whose name matches, so the flag reflects the whole record while each
        /// field shows only bridator own error.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // The reset comes first because each check below can only clear the flag. Without
                // it, one earlier failure would keep IsValid false even after the data were
                // corrected.
                IsValid = true;

                string err = "Campo obbligatorio";
                string msg = null;
                // Example: IdAzienda 3, IdEnte 0, Anno 2024, Mese 5 and LavoratoreFuoriProvincia
                // true, asked for "Anno". Only the IdEnte check fails, so IsValid ends false, and
                // null is returned because the column asked for passed.
                if (IdAzienda == 0) { IsValid = false; if (columnName == "IdAzienda") msg = err; }
                if (IdEnte == 0) { IsValid = false; if (columnName == "IdEnte") msg = err; }
                if (Anno == 0) { IsValid = false; if (columnName == "Anno") msg = err; }
                if (Mese == 0) { IsValid = false; if (columnName == "Mese") msg = err; }
                // A column name outside these five, such as Note, always gets null, yet the call
                // still updates IsValid as a side effect.
                if (LavoratoreFuoriProvincia == false) { IsValid = false; if (columnName == "LavoratoreFuoriProvincia") msg = err; }

                return msg;
            }
        }

        #endregion
        /// <summary>
        /// Only replacing the reference raises "Dipendente". Changes made inside the referenced
        /// object don't pass through this setter.
        /// </summary>
        private Dipendente dipendente;

        public Dipendente Dipendente
        {
            get { return dipendente; }
            set { dipendente = value; base.OnPropertyChanged("Dipendente"); }
        }
        private decimal? contributoance;

        /// <summary>
        /// These last four amounts come after the validation region but behave like the others:
        /// nullable, unchecked, and notifying on every assignment.
        /// </summary>
        public decimal? ContributoANCE
        {
            get { return contributoance; }
            set { contributoance = value; base.OnPropertyChanged("ContributoANCE"); }
        }
        private decimal? contributocassa;

        public decimal? ContributoCassa
        {
            get { return contributocassa; }
            set { contributocassa = value; base.OnPropertyChanged("ContributoCassa"); }
        }
        private decimal? contributocassadipendente;

        public decimal? ContributoCassaDipendente
        {
            get { return contributocassadipendente; }
            set { contributocassadipendente = value; base.OnPropertyChanged("ContributoCassaDipendente"); }
        }
        private decimal? contributoape;

        public decimal? ContributoApe
        {
            get { return contributoape; }
            set { contributoape = value; base.OnPropertyChanged("ContributoApe"); }
        }

    }
}
