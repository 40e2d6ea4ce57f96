/*
 * Hold one construction workers' fund for the payslip calculation: its surcharge and set-aside
 * percentages, its flags and limits, and two child collections. Casseedilicontributi rows link
 * back to the fund through IdCasseEdili, and Casseediliminimi rows through IdCassaEdile. All three
 * types derive from ZENRELORModel and add no logic.
 */
namespace CalcoloCedolini.Model
{
    /// <summary>
    /// Construction workers' fund (cassa edile) of a company's entity, as the payslip calculation reads it:
    /// its rates in Contributi and its conventional minimums by level in Minimi.
    /// </summary>
    public class Casseedili : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Key that child rows refer to.
        /// </summary>
        public int Id { get; set; }
        public decimal? MaggiorazioneEdile { get; set; }
        public decimal? AccantonamentoEdile { get; set; }
        /// <summary>
        /// The fund keeps three variants of each surcharge/set-aside pair, with no suffix, with 490
        /// and with 91.
        /// </summary>
        public decimal? MaggiorazioneEdile490 { get; set; }
        public decimal? AccantonamentoEdile490 { get; set; }
        public decimal? MaggiorazioneEdile91 { get; set; }
        public decimal? AccantonamentoEdile91 { get; set; }
        public decimal? CoefficienteCarenza { get; set; }
        public int IdProvincia { get; set; }
        public string Descrizione { get; set; }
        public bool? swEsclusioneAccantMalattia { get; set; }
        public bool? swEsclusioneIntegrazioneRiposi { get; set; }
        public bool? swEdrInclusoPol { get; set; }
        public bool? swMoltiplicatore40x6 { get; set; }
        /// <summary>
        /// GiorniMinimiCarenza is nullable, so a fund can have no day threshold at all.
        /// </summary>
        public int? GiorniMinimiCarenza { get; set; }
        public string TipoAutomatismoAssenze { get; set; }
        /// <summary>
        /// Both collections are plain properties with no initialiser, so they stay null until
        /// someone assigns them.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Casseedilicontributi> Contributi { get; set; }
        public System.Collections.ObjectModel.ObservableCollection<Casseediliminimi> Minimi { get; set; }
    }

    /// <summary>
    /// Rates of a construction workers' fund from a start date (Decorrenza).
    /// </summary>
    public class Casseedilicontributi : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
        /// <summary>
        /// Non-nullable link to Casseedili.Id.
        /// </summary>
        public int IdCasseEdili { get; set; }
        public decimal? CtrCassaEdileAzienda { get; set; }
        public decimal? CtrCassaEdileDipendente { get; set; }
        public decimal? CtrQuoteProvincialiAzienda { get; set; }
        public decimal? CtrQuoteProvincialiDipendente { get; set; }
        public decimal? CtrQuoteNazionaliAzienda { get; set; }
        public decimal? CtrQuoteNazionaliDipendente { get; set; }
        public decimal? CtrApeAzienda { get; set; }
        public decimal? CtrApesAzienda { get; set; }
        public decimal? CtrFormazioneAzienda { get; set; }
        public decimal? CtrCptAzienda { get; set; }
        public decimal? CtrAltro1Azienda { get; set; }
        public decimal? CtrAltro2Azienda { get; set; }
        public decimal? CtrAltro3Azienda { get; set; }
        public decimal? CtrAltro4Azienda { get; set; }
        public decimal? QuotaAssoggettamentoFiscale { get; set; }
        public decimal? CtrAssociativi { get; set; }
        public decimal? CtrAssociativiFuoriProvincia { get; set; }
        public decimal? CtrApprendistiIndustria { get; set; }
        public decimal? CtrApprendistiArtigiani { get; set; }
        public decimal? ValoreOrarioMensaSoggetto { get; set; }
        public decimal? ContributoMinimoApe { get; set; }
        /// <summary>
        /// Decorrenza is non-nullable, so every rate row has a start date from which it applies.
        /// </summary>
        public DateTime Decorrenza { get; set; }
        /// <summary>
        /// Each Imponibile field is a string that goes with the rate of the same name and names its
        /// taxable base; CtrApprendisti, ValoreOrarioMensaSoggetto and the contribution totals have
        /// no such field.
        /// </summary>
        public string CtrCassaEdileImponibile { get; set; }
        public string CtrQuoteProvincialiImponibile { get; set; }
        public string CtrQuoteNazionaliImponibile { get; set; }
        public string CtrApeImponibile { get; set; }
        public string CtrApesImponibile { get; set; }
        public string CtrFormazioneImponibile { get; set; }
        public string CtrCptImponibile { get; set; }
        public string CtrAltro1Imponibile { get; set; }
        public string CtrAltro2Imponibile { get; set; }
        public string CtrAltro3Imponibile { get; set; }
        public string CtrAssociativiImponibile { get; set; }
        /// <summary>
        /// The company and employee totals are stored fields of their own and are not computed from
        /// the single rates here.
        /// </summary>
        public decimal? CtrAziendaCtrTot { get; set; }
        public decimal? CtrDipendenteCtrTot { get; set; }
    }

    /// <summary>
    /// Conventional minimum of a construction workers' fund for one level.
    /// </summary>
    public class Casseediliminimi : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
        /// <summary>
        /// Unlike IdCasseEdili on the rates, this link is nullable and spelt differently.
        /// </summary>
        public int? IdCassaEdile { get; set; }
        public decimal? MinimoConvenzionale { get; set; }
        public decimal? ContributoPrevedi { get; set; }
        /// <summary>
        /// The level code is a string that identifies which level the minimum applies to.
        /// </summary>
        public string CodiceLivello { get; set; }
    }
}
