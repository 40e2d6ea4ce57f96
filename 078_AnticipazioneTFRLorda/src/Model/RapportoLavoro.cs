/*
 * Defines bindable records: RapportoLavoro holds one work relationship as filled by the provider,
 * Cedolini groups CoefficienteMeseAnzianita with TFR accrual, advance and withholding amounts, and
 * DatoStampa holds the values of one printed line. Apart from TotaleCompetenze, each setter stores
 * the value and passes the property's name to OnPropertyChanged, inherited from ZENRELORModel.
 * There is no check for an unchanged value, so assigning the same value still raises the call.
 * Most amounts are nullable, which keeps a figure that was never loaded apart from a real zero.
 */
using System;
using Libreria;

namespace AnticipazioneTFRLorda.Model
{
    /// <summary>
    /// GetRapporti fills a new instance in two steps. First come the relationship's own fields (Id,
    /// hire and seniority dates, 2000 months), set once. Then come the yearly fields, which stay
    /// null when the chosen year has no data row.
    /// </summary>
    public class RapportoLavoro : ZENRELORModel
    {
        /// <summary>
        /// Id is the key GetRapporti matches on to avoid adding a relationship twice, so it must be
        /// unique within one collection.
        /// </summary>
        int id;
        /// <summary>
        /// The name is passed as a literal string. Renaming a property means changing the string
        /// too, or listeners keyed on the old name get no notice.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        DateTime dataassunzione;
        public DateTime DataAssunzione { get => dataassunzione; set { dataassunzione = value; OnPropertyChanged("DataAssunzione"); } }
        string dataassunzionestringa;
        /// <summary>
        /// The provider sets this alongside DataAssunzione, but changing DataAssunzione does not
        /// refresh this text, so both must be assigned together to stay consistent.
        /// </summary>
        public string DataAssunzioneStringa { get => dataassunzionestringa; set { dataassunzionestringa = value; OnPropertyChanged("DataAssunzioneStringa"); } }
        DateTime? dataanzianita;
        public DateTime? DataAnzianita { get => dataanzianita; set { dataanzianita = value; OnPropertyChanged("DataAnzianita"); } }
        Nullable<int> mesianzianita2000tempopieno;
        /// <summary>
        /// Full-time months are whole numbers, while the part-time counts below are decimal, so
        /// they can carry a fraction such as 7.5.
        /// </summary>
        public Nullable<int> MesiAnzianita2000TempoPieno { get => mesianzianita2000tempopieno; set { mesianzianita2000tempopieno = value; OnPropertyChanged("MesiAnzianita2000TempoPieno"); } }
        Nullable<decimal> mesianzianita2000tempoparziale;
        public Nullable<decimal> MesiAnzianita2000TempoParziale { get => mesianzianita2000tempoparziale; set { mesianzianita2000tempoparziale = value; OnPropertyChanged("MesiAnzianita2000TempoParziale"); } }
        Nullable<int> mesianzianita2001tempopieno;
        /// <summary>
        /// Unlike the 2000 months, the 2001 months come from the yearly row, so they change with
        /// the year asked for.
        /// </summary>
        public Nullable<int> MesiAnzianita2001TempoPieno { get => mesianzianita2001tempopieno; set { mesianzianita2001tempopieno = value; OnPropertyChanged("MesiAnzianita2001TempoPieno"); } }
        Nullable<decimal> mesianzianita2001tempoparziale;
        public Nullable<decimal> MesiAnzianita2001TempoParziale { get => mesianzianita2001tempoparziale; set { mesianzianita2001tempoparziale = value; OnPropertyChanged("MesiAnzianita2001TempoParziale"); } }
        Nullable<decimal> mesianzianita2000tempoparzialeutili;
        public Nullable<decimal> MesiAnzianita2000TempoParzialeUtili { get => mesianzianita2000tempoparzialeutili; set { mesianzianita2000tempoparzialeutili = value; OnPropertyChanged("MesiAnzianita2000TempoParzialeUtili"); } }
        Nullable<decimal> anticipitfr;
        /// <summary>
        /// The amounts from here down are copied straight from the yearly row. Null means that year
        /// had no row, not a zero amount.
        /// </summary>
        public Nullable<decimal> AnticipiTfr { get => anticipitfr; set { anticipitfr = value; OnPropertyChanged("AnticipiTfr"); } }
        Nullable<decimal> accontitfr;
        public Nullable<decimal> AccontiTfr { get => accontitfr; set { accontitfr = value; OnPropertyChanged("AccontiTfr"); } }
        Nullable<decimal> accantonamentoazienda;
        public Nullable<decimal> AccantonamentoAzienda { get => accantonamentoazienda; set { accantonamentoazienda = value; OnPropertyChanged("AccantonamentoAzienda"); } }
        Nullable<decimal> accantonamentofondi;
        public Nullable<decimal> AccantonamentoFondi { get => accantonamentofondi; set { accantonamentofondi = value; OnPropertyChanged("AccantonamentoFondi"); } }
        Nullable<decimal> rivalutazioninetteassoggettate;
        public Nullable<decimal> RivalutazioniNetteAssoggettate { get => rivalutazioninetteassoggettate; set { rivalutazioninetteassoggettate = value; OnPropertyChanged("RivalutazioniNetteAssoggettate"); } }
        Nullable<decimal> ritenuteaccontitfr;
        public Nullable<decimal> RitenuteAccontiTfr { get => ritenuteaccontitfr; set { ritenuteaccontitfr = value; OnPropertyChanged("RitenuteAccontiTfr"); } }
        Nullable<decimal> ritenuteanticipitfr;
        public Nullable<decimal> RitenuteAnticipiTfr { get => ritenuteanticipitfr; set { ritenuteanticipitfr = value; OnPropertyChanged("RitenuteAnticipiTfr"); } }
    }
    /// <summary>
    /// Cedolini has no identity or date property. Each instance carries only amounts, all nullable,
    /// so a missing value and zero stay distinct.
    /// </summary>
    public class Cedolini : ZENRELORModel
    {
        Nullable<decimal> coefficientemeseanzianita;
        public Nullable<decimal> CoefficienteMeseAnzianita { get => coefficientemeseanzianita; set { coefficientemeseanzianita = value; OnPropertyChanged("CoefficienteMeseAnzianita"); } }
        Nullable<decimal> accantonamentotfrazienda;
        public Nullable<decimal> AccantonamentoTfrAzienda { get => accantonamentotfrazienda; set { accantonamentotfrazienda = value; OnPropertyChanged("AccantonamentoTfrAzienda"); } }
        Nullable<decimal> accantonamentotfrfondo;
        public Nullable<decimal> AccantonamentoTfrFondo { get => accantonamentotfrfondo; set { accantonamentotfrfondo = value; OnPropertyChanged("AccantonamentoTfrFondo"); } }
        Nullable<decimal> accontitfr;
        public Nullable<decimal> AccontiTfr { get => accontitfr; set { accontitfr = value; OnPropertyChanged("AccontiTfr"); } }
        Nullable<decimal> anticipitfr;
        public Nullable<decimal> AnticipiTfr { get => anticipitfr; set { anticipitfr = value; OnPropertyChanged("AnticipiTfr"); } }
        Nullable<decimal> ritenuteaccontitfr;
        public Nullable<decimal> RitenuteAccontiTfr { get => ritenuteaccontitfr; set { ritenuteaccontitfr = value; OnPropertyChanged("RitenuteAccontiTfr"); } }
        Nullable<decimal> ritenuteanticipitfr;
        public Nullable<decimal> RitenuteAnticipiTfr { get => ritenuteanticipitfr; set { ritenuteanticipitfr = value; OnPropertyChanged("RitenuteAnticipiTfr"); } }
    }
    /// <summary>
    /// DatoStampa mixes text already formatted for output (Azienda, Dipendente, Assunzione, Mese)
    /// with numeric amounts that are left for the report to format.
    /// </summary>
    public class DatoStampa : ZENRELORModel
    {
        string azienda;
        public string Azienda { get => azienda; set { azienda = value; OnPropertyChanged("Azienda"); } }
        string dipendente;
        public string Dipendente { get => dipendente; set { dipendente = value; OnPropertyChanged("Dipendente"); } }
        string assunzione;
        public string Assunzione { get => assunzione; set { assunzione = value; OnPropertyChanged("Assunzione"); } }
        string mese;
        public string Mese { get => mese; set { mese = value; OnPropertyChanged("Mese"); } }
        /// <summary>
        /// Anzianita is the only non-nullable amount in DatoStampa: an instance that never sets it
        /// holds 0 rather than null.
        /// </summary>
        decimal anzianita;
        public decimal Anzianita { get => anzianita; set { anzianita = value; OnPropertyChanged("Anzianita"); } }
        Nullable<decimal> anticipazione;
        public Nullable<decimal> Anticipazione { get => anticipazione; set { anticipazione = value; OnPropertyChanged("Anticipazione"); } }
        Nullable<decimal> anticipazioneprecedente;
        /// <summary>
        /// AnticipazionePrecedente and ImportoAnticipazioniPrecedenti are separate properties, and
        /// nothing here ties one to the other, so each must be set on its own.
        /// </summary>
        public Nullable<decimal> AnticipazionePrecedente { get => anticipazioneprecedente; set { anticipazioneprecedente = value; OnPropertyChanged("AnticipazionePrecedente"); } }
        Nullable<decimal> redditoriferimento;
        public Nullable<decimal> RedditoRiferimento { get => redditoriferimento; set { redditoriferimento = value; OnPropertyChanged("RedditoRiferimento"); } }
        Nullable<decimal> redditoimponibile;
        public Nullable<decimal> RedditoImponibile { get => redditoimponibile; set { redditoimponibile = value; OnPropertyChanged("RedditoImponibile"); } }
        Nullable<decimal> abbattimento;
        public Nullable<decimal> Abbattimento { get => abbattimento; set { abbattimento = value; OnPropertyChanged("Abbattimento"); } }
        Nullable<decimal> impostaredditoriferimento;
        public Nullable<decimal> ImpostaRedditoRiferimento { get => impostaredditoriferimento; set { impostaredditoriferimento = value; OnPropertyChanged("ImpostaRedditoRiferimento"); } }
        Nullable<decimal> aliquotaapplicabile;
        public Nullable<decimal> AliquotaApplicabile { get => aliquotaapplicabile; set { aliquotaapplicabile = value; OnPropertyChanged("AliquotaApplicabile"); } }
        Nullable<decimal> ritenutaFiscaledovuta;
        public Nullable<decimal> RitenutaFiscaleDovuta { get => ritenutaFiscaledovuta; set { ritenutaFiscaledovuta = value; OnPropertyChanged("RitenutaFiscaleDovuta"); } }
        /// <summary>
        /// The three withholding properties are independent values. None is computed from the
        /// others within this class, so whoever fills the record must keep them consistent.
        /// </summary>
        Nullable<decimal> ritenutaFiscaleprecoperata;
        public Nullable<decimal> RitenutaFiscalePrecOperata { get => ritenutaFiscaleprecoperata; set { ritenutaFiscaleprecoperata = value; OnPropertyChanged("RitenutaFiscalePrecOperata"); } }
        Nullable<decimal> ritenutaFiscaleoperata;
        public Nullable<decimal> RitenutaFiscaleOperata { get => ritenutaFiscaleoperata; set { ritenutaFiscaleoperata = value; OnPropertyChanged("RitenutaFiscaleOperata"); } }
        Nullable<decimal> importoanticipazione;
        public Nullable<decimal> ImportoAnticipazione { get => importoanticipazione; set { importoanticipazione = value; OnPropertyChanged("ImportoAnticipazione"); } }
        Nullable<decimal> importoanticipazioniprecedenti;
        public Nullable<decimal> ImportoAnticipazioniPrecedenti { get => importoanticipazioniprecedenti; set { importoanticipazioniprecedenti = value; OnPropertyChanged("ImportoAnticipazioniPrecedenti"); } }
        Nullable<decimal> totalecompetenze;
        public Nullable<decimal> TotaleCompetenze { get => totalecompetenze; set { totalecompetenze = value; } }
    }
}
