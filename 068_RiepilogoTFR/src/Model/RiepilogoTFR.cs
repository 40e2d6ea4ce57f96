/*
 * Summary model for one employment relationship, holding identity data, seniority and many
 * nullable TFR amounts such as accruals, revaluation, advances, treasury quotas and pension funds.
 * Each property stores into its private field and then calls OnPropertyChanged from ZENRELORModel,
 * passing its own name as a string literal. No property derives its value from another; every
 * total is set from outside, so consistency between related amounts depends on the code that fills
 * the object.
 */
using Libreria;
using RiepilogoTFR;
using System;

namespace RiepilogoTFR.Model
{
    /// <summary>
    /// Setters call OnPropertyChanged even when the new value equals the old one, because no
    /// comparison is made before notifying.
    /// </summary>
    public class RiepilogoTFR : ZENRELORModel
    {
        private int idrapportolavoro;
        /// <summary>
        /// The string passed to OnPropertyChanged must match the property name exactly; renaming a
        /// property without editing this literal leaves notifications under the old name.
        /// </summary>
        public int IdRapportoLavoro { get { return idrapportolavoro; } set { idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); } }
        private string nome;
        public string Nome { get { return nome; } set { nome = value; OnPropertyChanged("Nome"); } }
        private int? matricola;
        /// <summary>
        /// Nullable here, while Dipendenti.Matricola is a plain int; an int converts to int?
        /// implicitly, but the reverse needs a null check or .Value.
        /// </summary>
        public int? Matricola { get { return matricola; } set { matricola = value; OnPropertyChanged("Matricola"); } }
        private string matricolainps;
        public string MatricolaINPS { get { return matricolainps; } set { matricolainps = value; OnPropertyChanged("MatricolaINPS"); } }
        private int? identificativoaziendale;
        public int? IdentificativoAziendale { get { return identificativoaziendale; } set { identificativoaziendale = value; OnPropertyChanged("IdentificativoAziendale"); } }
        /// <summary>
        /// Non-nullable, so after the empty constructor it holds DateTime.MinValue rather than
        /// null; DataLicenziamento and DataAnzianita are nullable and start null.
        /// </summary>
        private DateTime dataassunzione;
        public DateTime DataAssunzione { get { return dataassunzione; } set { dataassunzione = value; OnPropertyChanged("DataAssunzione"); } }
        private DateTime? datalicenziamento;
        public DateTime? DataLicenziamento { get { return datalicenziamento; } set { datalicenziamento = value; OnPropertyChanged("DataLicenziamento"); } }
        private DateTime? dataanzianita;
        public DateTime? DataAnzianita { get { return dataanzianita; } set { dataanzianita = value; OnPropertyChanged("DataAnzianita"); } }
        /// <summary>
        /// Months of seniority are stored, not computed from DataAnzianita or DataAssunzione, so
        /// the two can disagree if only one is set.
        /// </summary>
        private int? mesianzianita;
        public int? MesiAnzianita { get { return mesianzianita; } set { mesianzianita = value; OnPropertyChanged("MesiAnzianita"); } }
        /// <summary>
        /// Every decimal amount is nullable and starts null; any sum containing a null is null, so
        /// an Accantonamento3112 of 1000 plus a null Rivalutazione3112 gives null, not 1000.
        /// </summary>
        private decimal?  accantonamento3112;
        public decimal? Accantonamento3112 { get { return accantonamento3112; } set { accantonamento3112 = value; OnPropertyChanged("Accantonamento3112"); } }
        private decimal?  rivalutazione3112;
        public decimal? Rivalutazione3112 { get { return rivalutazione3112; } set { rivalutazione3112 = value; OnPropertyChanged("Rivalutazione3112"); } }
        private decimal? accantonamento;
        public decimal? Accantonamento { get { return accantonamento; } set { accantonamento = value; OnPropertyChanged("Accantonamento"); } }
        private decimal? ritenuta;
        public decimal? Ritenuta { get { return ritenuta; } set { ritenuta = value; OnPropertyChanged("Ritenuta"); } }
        private decimal?  imponibilematurato;
        public decimal? ImponibileMaturato { get { return imponibilematurato; } set { imponibilematurato = value; OnPropertyChanged("ImponibileMaturato"); } }
        private decimal?  impostasostitutiva;
        public decimal? ImpostaSostitutiva { get { return impostasostitutiva; } set { impostasostitutiva = value; OnPropertyChanged("ImpostaSostitutiva"); } }
        private decimal?  anticipi;
        public decimal? Anticipi { get { return anticipi; } set { anticipi = value; OnPropertyChanged("Anticipi"); } }
        private decimal?  tfrfondi;
        public decimal? TFRFondi { get { return tfrfondi; } set { tfrfondi = value; OnPropertyChanged("TFRFondi"); } }
        private decimal?  tfrpagato;
        public decimal? TFRPagato { get { return tfrpagato; } set { tfrpagato = value; OnPropertyChanged("TFRPagato"); } }
        private decimal?  imponibileprogressivo;
        public decimal? ImponibileProgressivo { get { return imponibileprogressivo; } set { imponibileprogressivo = value; OnPropertyChanged("ImponibileProgressivo"); } }
        /// <summary>
        /// FondoTesoreria, QuoteTesoreriaVersamento, SaldoTesoreria and the QuoteTesoreria fields
        /// are independent values; the class does not check that a balance equals a sum of quotas.
        /// </summary>
        private decimal?  fondotesoreria;
        public decimal? FondoTesoreria { get { return fondotesoreria; } set { fondotesoreria = value; OnPropertyChanged("FondoTesoreria"); } }
        private decimal?  tfrazienda;
        public decimal? TFRAzienda { get { return tfrazienda; } set { tfrazienda = value; OnPropertyChanged("TFRAzienda"); } }
        private decimal?  quotetesoreriaversamento;
        public decimal? QuoteTesoreriaVersamento { get { return quotetesoreriaversamento; } set { quotetesoreriaversamento = value; OnPropertyChanged("QuoteTesoreriaVersamento"); } }
        private decimal?  saldotesoreria;
        public decimal? SaldoTesoreria { get { return saldotesoreria; } set { saldotesoreria = value; OnPropertyChanged("SaldoTesoreria"); } }
        private decimal?  accantonamentofondipensione;
        public decimal? AccantonamentoFondiPensione { get { return accantonamentofondipensione; } set { accantonamentofondipensione = value; OnPropertyChanged("AccantonamentoFondiPensione"); } }
        private decimal?  accantonamentofondotesoreria;
        public decimal? AccantonamentoFondoTesoreria { get { return accantonamentofondotesoreria; } set { accantonamentofondotesoreria = value; OnPropertyChanged("AccantonamentoFondoTesoreria"); } }
        private decimal?  accantonamentoinazienda;
        public decimal? AccantonamentoInAzienda { get { return accantonamentoinazienda; } set { accantonamentoinazienda = value; OnPropertyChanged("AccantonamentoInAzienda"); } }
        private decimal?  accantonamentoinattesascelta;
        public decimal? AccantonamentoInAttesaScelta { get { return accantonamentoinattesascelta; } set { accantonamentoinattesascelta = value; OnPropertyChanged("AccantonamentoInAttesaScelta"); } }
        private decimal?  quotetesoreriapregresse;
        public decimal? QuoteTesoreriaPregresse { get { return quotetesoreriapregresse; } set { quotetesoreriapregresse = value; OnPropertyChanged("QuoteTesoreriaPregresse"); } }
        private decimal?  quotetesoreriarivalutazione;
        public decimal? QuoteTesoreriaRivalutazione { get { return quotetesoreriarivalutazione; } set { quotetesoreriarivalutazione = value; OnPropertyChanged("QuoteTesoreriaRivalutazione"); } }
        private decimal?  quotetesoreriarecuperate;
        public decimal? QuoteTesoreriaRecuperate { get { return quotetesoreriarecuperate; } set { quotetesoreriarecuperate = value; OnPropertyChanged("QuoteTesoreriaRecuperate"); } }
        /// <summary>
        /// MeseCedolino is an int and MeseRetribuzione a string, set independently; nothing here
        /// keeps them describing the same month, and neither is range-checked.
        /// </summary>
        private int mesecedolino;
        public int MeseCedolino { get { return mesecedolino; } set { mesecedolino = value; OnPropertyChanged("MeseCedolino"); } }
        private string meseretibuzione;
        public string MeseRetribuzione { get { return meseretibuzione; } set { meseretibuzione = value; OnPropertyChanged("MeseRetribuzione"); } }
        private decimal? anticipi3112;
        public decimal? Anticipi3112 { get { return anticipi3112; } set { anticipi3112 = value; OnPropertyChanged("Anticipi3112"); } }
        /// <summary>
        /// Distinct from ImpostaSostitutiva above; both are set separately and neither is derived
        /// from the other.
        /// </summary>
        private decimal? impostasostitutivatesoreria;
        public decimal? ImpostaSostitutivaTesoreria { get { return impostasostitutivatesoreria; } set { impostasostitutivatesoreria = value; OnPropertyChanged("ImpostaSostitutivaTesoreria"); } }
        private string tipoqualifica;
        public string TipoQualifica { get { return tipoqualifica; } set { tipoqualifica = value; OnPropertyChanged("TipoQualifica"); } }
        /// <summary>
        /// Revaluation net of substitute tax, kept as bridator own field rather than derived from the
        /// gross and tax fields here.
        /// </summary>
        private decimal? totalerivalutazionenetta;
        public decimal? TotaleRivalutazioneNetta { get { return totalerivalutazionenetta; } set { totalerivalutazionenetta = value; OnPropertyChanged("TotaleRivalutazioneNetta"); } }
        /// <summary>
        /// Another stored amount with no link to AccantonamentoFondiPensione; any sum across years
        /// must be formed by the caller.
        /// </summary>
        private decimal? accantonamentofondianniprecedenti;
        public decimal? AccantonamentoFondiAnniPrecedenti { get { return accantonamentofondianniprecedenti; } set { accantonamentofondianniprecedenti = value; OnPropertyChanged("AccantonamentoFondiAnniPrecedenti"); } }

        /// <summary>
        /// Empty constructor with no base-class arguments and no defaults beyond the C# ones, so
        /// int fields are 0, nullables are null, and Nome and MatricolaINPS are null.
        /// </summary>
        public RiepilogoTFR()
        {

        }
    }
   
}
