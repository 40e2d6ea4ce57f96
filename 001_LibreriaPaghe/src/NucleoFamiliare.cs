/*
 * Computes a worker's household-based personal, spouse, child and other-dependant tax deductions,
 * an income-based bonus, and a family allowance figure, from data loaded once when the object is
 * built. Every constructor stores the years and calls CaricaDati, which reads the person's latest
 * yearly settings, family members with their charge percentages and dates, months worked in
 * current and previous employments, income totals for the two prior years, and the newest
 * deduction table not after the fiscal year. CalcoloDetrazioni reads public inputs such as
 * Reddito, NumeroGiorni, Mese, StatoCivile and TipoCalcoloDetrazioni, which must be set
 * beforehand, and fills the Detrazione properties and BonusFiscale through private bracket
 * helpers. Those helpers share montedetrazionifigli and familiarerapportato as scratch fields, so
 * the child pot must be filled before CalcoloDetrazioneFigli runs. CalcoloAnf uses the stored
 * prior-year totals to query an allowance provider.
 */
using System;
using System.Linq;
using Microsoft.EntityFrameworkCore;

namespace LibreriaPaghe
{
  /// <summary>
  /// Instances carry state between calls: CalcoloDetrazioni overwrites counters such as NumeroFigli
  /// in the family-based modes and may change MeseConguaglio and NumeroGiorniSecondoSemestre, so a
  /// reused instance starts from the values left by the previous call.
  /// </summary>
  public class NucleoFamiliare
  {
    /// <summary>
    /// When null, CaricaDati skips every database read about the person and only the deduction
    /// table is loaded, so familiari stays empty and the prior-year income fields stay null.
    /// </summary>
    private int? idanagrafica;
    /// <summary>
    /// Payroll year used for month windows, age tests and the year thresholds in the calculations.
    /// </summary>
    private int anno;
    /// <summary>
    /// Year used to pick the deduction table; it equals anno except with the four-argument
    /// constructor.
    /// </summary>
    private int annofiscale;
    /// <summary>
    /// Newest irpefdetrazioni row whose Anno is not after annofiscale; every bracket helper reads
    /// its limits and values.
    /// </summary>
    private Libreria.Model.irpefdetrazioni tabelladetrazioni;
    /// <summary>
    /// Filled by CaricaDati with one entry per linked family member; charge data is present only
    /// when a matching yearly record was found.
    /// </summary>
    internal System.Collections.ObjectModel.ObservableCollection<Familiare> familiari;
    /// <summary>
    /// Set to null when no yearly record applies, which skips per-member charge loading in
    /// CaricaDati and the seasonal rule in CalcoloDetrazionePersonale.
    /// </summary>
    private Anagraficadatiannuali datiannuali;
    /// <summary>
    /// Income compared against every bracket limit in the deduction helpers; a value of 0 makes the
    /// spouse, child and other-dependant helpers return 0.
    /// </summary>
    public decimal Reddito { get; set; }
    /// <summary>
    /// Base for BonusFiscale; from 2025 on a non-zero value also enables the extra personal amount,
    /// and in MensileFamiliari mode the bonus is computed only when it is non-zero.
    /// </summary>
    public decimal ImponibileBonus { get; set; }
    public decimal RedditoPresuntoDetrazioni { get; set; }
    public decimal AltriRedditiDetrazioni { get; set; }
    /// <summary>
    /// A value of 0 makes CalcoloDetrazioni and CalcoloDetrazionePersonale fall back to
    /// Libreria.InfoGlobali.MeseCorrente.
    /// </summary>
    public int Mese { get; set; }
    /// <summary>
    /// Days used to pro-rate the personal deduction as days/365; 365 counts as a full year, and a
    /// negative value makes the personal deduction 0.
    /// </summary>
    public int NumeroGiorni { get; set; }
    public int NumeroGiorniPrimoSemestre { get; set; }
    private int numerogiornisecondosemestre;
    /// <summary>
    /// The setter caps the value at 184 and then derives the first semester as NumeroGiorni minus
    /// the capped value, so NumeroGiorni must be set first. Example: NumeroGiorni 365 and a value
    /// of 200 give 184 here and 181 for the first semester.
    /// </summary>
    public int NumeroGiorniSecondoSemestre { get => numerogiornisecondosemestre; set { if (value > 184) numerogiornisecondosemestre = 184; else numerogiornisecondosemestre = value; NumeroGiorniPrimoSemestre = NumeroGiorni - NumeroGiorniSecondoSemestre; } }
    /// <summary>
    /// When true, CalcoloDetrazionePersonale returns the pension calculation instead of the
    /// employee one.
    /// </summary>
    public bool swPensione { get; set; }
    /// <summary>
    /// Together with GiorniLavoratiAgricoli, a non-zero value enables the seasonal override of the
    /// personal deduction in the monthly day-based and family-based modes.
    /// </summary>
    public int? GiornatePrevisteAgricoli { get; set; }
    public decimal? GiorniLavoratiAgricoli { get; set; }
    private string stringastatocivile;
    /// <summary>
    /// Null is handled like "N". Any code not listed leaves StatoCivile at bridator previous value.
    /// </summary>
    public string stringaStatoCivile { get => stringastatocivile; set { stringastatocivile = value; switch (value) { case "N": case null: StatoCivile = StatoCivile.CelibeNubile; break; case "C": StatoCivile = StatoCivile.Coniugato; break; case "V": StatoCivile = StatoCivile.Vedovo; break; case "S": StatoCivile = StatoCivile.Separato; break; case "D": StatoCivile = StatoCivile.Divorziato; break; } } }
    /// <summary>
    /// Set directly or through stringaStatoCivile; Vedovo and CelibeNubile switch the calculations
    /// into the branches where the first child may take the spouse deduction.
    /// </summary>
    public StatoCivile StatoCivile { get; set; }
    /// <summary>
    /// In MensileGiorni, MensileDodicesimi and Annuale modes these counters are inputs;
    /// MensileFamiliari and the annual family modes reset and recount them from familiari.
    /// </summary>
    public bool swConiuge { get; set; }
    public int NumeroFigli { get; set; }
    public int NumeroFigli3Anni { get; set; }
    public int NumeroAltri { get; set; }
    public bool swEsclusioneDetrazioneMinima { get; set; }
    public bool swEsclDetrazioniPersonali { get; set; }
    public bool swDetrazioniAnnualiMesiLavorati { get; set; }
    public bool swDetrazioniFamiglieNumerose { get; set; }
    public bool swEsclusioneDetassazionePremi { get; set; }
    public bool swEsclusioneDetassazioneMance { get; set; }
    public bool swEsclusioneAnf { get; set; }
    public bool swAnfConiuge { get; set; }
    public bool swHandicap { get; set; }
    /// <summary>
    /// Selects the branch in CalcoloDetrazioni and whether CalcoloDetrazionePersonale treats the
    /// amount as monthly (the three Mensile values) or annual.
    /// </summary>
    public TipoCalcoloDetrazioni TipoCalcoloDetrazioni { get; set; }
    public string TipoDetrazioneMensile { get; set; }
    public decimal AliquotaFissa { get; set; }
    public bool swAlqFissaConguaglio { get; set; }
    /// <summary>
    /// DetrazioneUlteriore is not added here because CalcoloDetrazionePersonale already folds it
    /// into DetrazionePersonale; DetrazioneNucleiNumerosi reaches the total only through
    /// DetrazioneFigli.
    /// </summary>
    public decimal DetrazioneTotale { get => DetrazionePersonale + DetrazioneConiuge + DetrazioneFigli + DetrazioneAltre; }
    public decimal DetrazionePersonale { get; set; }
    public decimal DetrazioneConiuge { get; set; }
    public decimal DetrazioneFigli { get; set; }
    public decimal DetrazioneAltre { get; set; }
    public decimal DetrazioneUlteriore { get; set; }
    public decimal DetrazioneNucleiNumerosi { get; set; }
    public decimal BonusFiscale { get; set; }
    public decimal AliquotaBonusFiscale { get; set; }
    /// <summary>
    /// Month tested by CaricaDati when it fills the monthly charge counters; 0, as left by the
    /// two-argument constructor, skips them. AnnualeMesilavorati also copies it into
    /// MeseConguaglio.
    /// </summary>
    public int MeseRiferimentoCarichi { get; set; }
    public bool swCaricoConiugeMese { get; set; }
    /// <summary>
    /// Counted only by CaricaDati, for members whose charge window covers MeseRiferimentoCarichi.
    /// </summary>
    public int CaricoFigliMese { get; set; }
    public int CaricoAltriMese { get; set; }
    /// <summary>
    /// Last month whose child charges count in the annual family modes and in CalcoloMesiCarico;
    /// AnnualeMesilavorati overwrites it, and the new value persists after the call.
    /// </summary>
    public int MeseConguaglio = 12;
    /// <summary>
    /// The value "D" doubles the minimum annual personal deduction.
    /// </summary>
    public string TipoAssunzione = "I";
    /// <summary>
    /// Indexed by month 1 to 12, with index 0 unused; CaricaDati sets the months covered by
    /// employments that overlap the year.
    /// </summary>
    public bool[] swMeseLavorato = new bool[13];
    /// <summary>
    /// Income total and eligibility flag for the year two before the loaded year; CalcoloAnf uses
    /// them for months 1 to 6, and the 12 pair below for months 7 to 12.
    /// </summary>
    private decimal? reddito06 = null;
    private bool? swreddito06 = null;
    private decimal? reddito12 = null;
    private bool? swreddito12 = null;
    /// <summary>
    /// Child deduction pot filled by CalcoloDetrazioni and read by CalcoloDetrazioneFigli before
    /// the income ratio is applied.
    /// </summary>
    private decimal montedetrazionifigli;
    /// <summary>
    /// Sum of charge fractions of the children that enter the pot, e.g. two children at 50% give
    /// 1.0.
    /// </summary>
    private decimal numerofiglirapportati;
    /// <summary>
    /// Becomes 1 when a single or widowed worker's first child is converted into a spouse
    /// deduction, so that child is left out of the divisor later.
    /// </summary>
    private int numprimo;
    private decimal familiarerapportato;
    /// <summary>
    /// MeseRiferimentoCarichi stays 0 here, so the monthly charge counters are not computed.
    /// </summary>
    public NucleoFamiliare(int? idanagrafica, int anno)
    {
      this.idanagrafica = idanagrafica;
      this.anno = anno;
      this.annofiscale = anno;
      CaricaDati(idanagrafica, anno);
    }

    public NucleoFamiliare(int? idanagrafica, int anno, int mese)
    {
      this.idanagrafica = idanagrafica;
      this.anno = anno;
      this.annofiscale = anno;
      this.MeseRiferimentoCarichi = mese;
      CaricaDati(idanagrafica, anno);
    }

    /// <summary>
    /// The payroll year and the fiscal year can differ here: CaricaDati receives annofiscale as its
    /// year, while the this.anno comparisons inside it and all later month logic use anno.
    /// </summary>
    public NucleoFamiliare(int? idanagrafica, int anno, int mese, int annofiscale)
    {
      this.idanagrafica = idanagrafica;
      this.anno = anno;
      this.annofiscale = annofiscale;
      this.MeseRiferimentoCarichi = mese;
      CaricaDati(idanagrafica, annofiscale);
    }

    /// <summary>
    /// Steps run in a fixed order: prior-year incomes, latest yearly record, family members with
    /// charges, worked months from current then previous employments, and finally the deduction
    /// table. The parameter anno shadows the field, so lines using this.anno compare against the
    /// payroll year and bare anno against the year passed in.
    /// </summary>
    private void CaricaDati(int? idanagrafica, int anno)
    {
      datiannuali = new Anagraficadatiannuali();
      familiari = new System.Collections.ObjectModel.ObservableCollection<Familiare>();
      // The window of the year passed in, used to test which current employments overlap it.
      DateTime datainizioanno = new DateTime(anno, 1, 1);
      DateTime datafineanno = new DateTime(anno, 12, 31);
      if (idanagrafica != null)
      {
        using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
        {
          // The income records and employment relations are included eagerly because
          // Calcolaredditi reads the income records from this entity after the query.
          var anagraficadipendente = db.anagrafica.Include("anagraficaredditi").Include("rapportilavoro").Include("rapportilavoroprecedenti").FirstOrDefault(x => x.Id == idanagrafica);
          // Income totals for two years back and one year back, used by CalcoloAnf for the first
          // and second half of the year.
          Calcolaredditi(anagraficadipendente, anno - 2, out reddito06, out swreddito06);
          Calcolaredditi(anagraficadipendente, anno - 1, out reddito12, out swreddito12);
          // Records effective up to the year, ordered ascending, so LastOrDefault takes the most
          // recent one. Example: records for 2019 and 2021 with year 2022 pick 2021.
          var listaanagraficadatiannuali = new System.Collections.ObjectModel.ObservableCollection<Libreria.Model.anagraficadatiannuali>(db.anagraficadatiannuali.Where(x => x.IdAnagrafica == idanagrafica && x.AnnoDecorrenza <= anno).OrderBy(o => o.AnnoDecorrenza));
          var itemanagraficadatiannuali = listaanagraficadatiannuali.LastOrDefault();
          if (itemanagraficadatiannuali != null)
          {
            // The record is copied first; the nullable flags are then applied only when present,
            // so absent values leave the defaults of false and 0.
            Libreria.GestioneDB.CopiaProprieta(itemanagraficadatiannuali, datiannuali);
            if (datiannuali.swEsclDetrazioneMinima != null) swEsclusioneDetrazioneMinima = (bool)datiannuali.swEsclDetrazioneMinima;
            if (datiannuali.swDetrazioniPerMesi != null) swDetrazioniAnnualiMesiLavorati = (bool)datiannuali.swDetrazioniPerMesi;
            if (datiannuali.RedditoPresunto != null) RedditoPresuntoDetrazioni = (decimal)itemanagraficadatiannuali.RedditoPresunto;
            if (datiannuali.AltriRedditiDetrazioni != null) AltriRedditiDetrazioni = (decimal)itemanagraficadatiannuali.AltriRedditiDetrazioni;
            if (datiannuali.swEsclDetassazionePremi != null) swEsclusioneDetassazionePremi = (bool)datiannuali.swEsclDetassazionePremi;
            if (datiannuali.swEsclDetassazioneMance != null) swEsclusioneDetassazioneMance = (bool)datiannuali.swEsclDetassazioneMance;
            if (datiannuali.swDetrazioniFamiglieNumerose != null) swDetrazioniFamiglieNumerose = (bool)datiannuali.swDetrazioniFamiglieNumerose;
            if (datiannuali.swEsclusioneAnf != null) swEsclusioneAnf = (bool)datiannuali.swEsclusioneAnf;
            if (datiannuali.swAnfConiuge != null) swAnfConiuge = (bool)datiannuali.swAnfConiuge;
            if (datiannuali.swEsclDetrazioniPersonali != null) swEsclDetrazioniPersonali = (bool)datiannuali.swEsclDetrazioniPersonali;
            TipoDetrazioneMensile = datiannuali.TipoDetrazioneMensile;
            if (datiannuali.AlqFiscaleFissa != null) AliquotaFissa = (decimal)datiannuali.AlqFiscaleFissa;
            // Only raised to true, and only when a fixed rate exists; nothing in this method
            // resets it to false.
            if (datiannuali.AlqFiscaleFissa != null && datiannuali.swAlqFissaConguaglio == true) swAlqFissaConguaglio = true;
          }
          else { datiannuali = null; }
          // Inner join: a family link whose linked person row does not exist produces no
          // Familiare.
          var query = from familiari in db.anagraficafamiliari
                      join anagrafica in db.anagrafica on familiari.IdAnagraficaFamiliare
                                      equals anagrafica.Id
                      where familiari.IdAnagrafica == idanagrafica
                      select new { familiari.Id, familiari.Tipo, anagrafica, familiari.anagraficacarichi };
          foreach (var item in query.ToList())
          {
            Familiare itemfamiliare = new Familiare();
            itemfamiliare.AnagraficaFamiliare = new GestioneAnagrafica.Model.Anagrafica();
            Libreria.GestioneDB.CopiaProprieta(item.anagrafica, itemfamiliare.AnagraficaFamiliare);
            itemfamiliare.Tipo = item.Tipo;
            if (datiannuali != null)
            {
              // Charges must belong both to this member and to the selected yearly record, so
              // charges stored against other yearly records are ignored.
              var itemcarichi = item.anagraficacarichi.FirstOrDefault(x => x.IdFamiliare == item.Id && x.IdDatAnnuali == this.datiannuali.Id);
              if (itemcarichi != null)
              {
                itemfamiliare.CaricoFiscale = itemcarichi.CaricoFiscale;
                itemfamiliare.DataInizioCaricoFiscale = itemcarichi.DataInizioCaricoFiscale;
                // With no charge start date, a member born in the payroll year is taken as charged
                // from the birth date.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(itemfamiliare.DataInizioCaricoFiscale))
                  if (itemfamiliare.AnagraficaFamiliare.DataNascita != null && ((DateTime)itemfamiliare.AnagraficaFamiliare.DataNascita).Year == this.anno)
                    itemfamiliare.DataInizioCaricoFiscale = itemfamiliare.AnagraficaFamiliare.DataNascita;
                itemfamiliare.DataFineCaricoFiscale = itemcarichi.DataFineCaricoFiscale;
                itemfamiliare.swEsclusioneAnf = itemcarichi.swEsclusioneAnf;
                itemfamiliare.swStudenteApprendista = itemcarichi.swStudenteApprendista;
                // The monthly counters are filled only when a reference month was given and the
                // member has a non-zero charge.
                if (MeseRiferimentoCarichi != 0 && !Libreria.FunzioniNumeriche.IsNullOrZero(itemfamiliare.CaricoFiscale))
                {
                  bool sw = true;
                  if (!Libreria.FunzioniNumeriche.IsNullOrZero(itemfamiliare.DataInizioCaricoFiscale))
                  {
                    DateTime datainiziocarico = (DateTime)itemfamiliare.DataInizioCaricoFiscale;
                    // Comparison is by month: a charge starting after the reference month excludes
                    // the member. Example: start in May of the year with reference month 4
                    // excludes; reference month 5 includes.
                    if (datainiziocarico.Year > anno || (datainiziocarico.Year == anno && datainiziocarico.Month > MeseRiferimentoCarichi)) sw = false;
                  }
                  if (!Libreria.FunzioniNumeriche.IsNullOrZero(itemfamiliare.DataFineCaricoFiscale))
                  {
                    DateTime datafinecarico = (DateTime)itemfamiliare.DataFineCaricoFiscale;
                    // Symmetrically, a charge ending in an earlier month of the year, or in an
                    // earlier year, excludes the member.
                    if (datafinecarico.Year < anno || (datafinecarico.Year == anno && datafinecarico.Month < MeseRiferimentoCarichi)) sw = false;
                  }
                  // "C" sets the spouse flag, "F" counts as a child, and every other type code
                  // counts as another dependant.
                  if (sw == true)
                    switch (itemfamiliare.Tipo)
                    {
                      case "C":
                        swCaricoConiugeMese = true;
                        break;
                      case "F":
                        CaricoFigliMese++;
                        break;
                      default:
                        CaricoAltriMese++;
                        break;
                    }
                }
              }
            }
            // Set for any disabled member, whether or not that member is charged.
            if (itemfamiliare.AnagraficaFamiliare.swInabile == true) swHandicap = true;
            familiari.Add(itemfamiliare);
          }

          //QUERY POSIZIONI LAVORATIVE
          foreach (var itemposizione in db.rapportilavoro.Where(x => x.IdAnagrafica == anagraficadipendente.Id).ToList())
          {
            // An employment counts when it overlaps the year; its months run from the hire month
            // (if hired this year, else 1) to the termination month (if terminated this year, else
            // 12). Example: hired in an earlier year, terminated in June of this year marks months
            // 1 to 6.
            if (itemposizione.DataAssunzione <= datafineanno && (itemposizione.DataLicenziamento == null || itemposizione.DataLicenziamento >= datainizioanno))
            {
              int primomese = 1;
              int ultimomese = 12;
              if (itemposizione.DataAssunzione.Year == this.anno) primomese = itemposizione.DataAssunzione.Month;
              if (itemposizione.DataLicenziamento != null && ((DateTime)itemposizione.DataLicenziamento).Year == this.anno) ultimomese = ((DateTime)itemposizione.DataLicenziamento).Month;
              for (int i = primomese; i <= ultimomese; i++)
              {
                swMeseLavorato[i] = true;
              }
            }
          }

          // Previous employments count only when they ended in the year passed in; months run from
          // the hire month when hired in the payroll year, otherwise from 1, to the termination
          // month.
          foreach (var item in db.rapportilavoroprecedenti.Where(x => x.IdAnagrafica == anagraficadipendente.Id))
          {
            if (item.DataLicenziamento.Year == anno)
            {
              int primomese = 1;
              int ultimomese = 12;
              if (item.DataAssunzione != null && ((DateTime)item.DataAssunzione).Year == this.anno)
                primomese = ((DateTime)item.DataAssunzione).Month;
              if (item.DataLicenziamento != null && ((DateTime)item.DataLicenziamento).Year == this.anno)
                ultimomese = ((DateTime)item.DataLicenziamento).Month;
              for (int i = primomese; i <= ultimomese; i++)
              {
                swMeseLavorato[i] = true;
              }
            }
          }
        }
      }
      // Loaded even when no person id was given, so the deduction helpers still have their table.
      using (Libreria.DataContext.LibreriaFilesContext db = new Libreria.DataContext.LibreriaFilesContext())
      {
        tabelladetrazioni = db.irpefdetrazioni.Where(x => x.Anno <= annofiscale).OrderByDescending(o => o.Anno).FirstOrDefault();
      }
    }

    /// <summary>
    /// Picks the latest income record up to the year; it is accepted only if it belongs to that
    /// year or the one before, otherwise the outputs stay 0 and false. The twelve income fields are
    /// each cast to int and summed; the six in the first group also make up redditisoggetto.
    /// </summary>
    private void Calcolaredditi(Libreria.Model.anagrafica anagrafica, int anno, out decimal? reddito, out bool? swreddito)
    {
      reddito = 0;
      swreddito = false;
      var itemAnagraficaRedditi = anagrafica.anagraficaredditi.Where(x => x.Anno <= anno).OrderBy(o => o.Anno).LastOrDefault();
      if (itemAnagraficaRedditi != null && (itemAnagraficaRedditi.Anno == anno || itemAnagraficaRedditi.Anno == anno - 1))
      {
        swreddito = true;
        int redditisoggetto = 0;
        if (itemAnagraficaRedditi.RedditoDichiaranteSoggetto != null) redditisoggetto += (int)itemAnagraficaRedditi.RedditoDichiaranteSoggetto;
        if (itemAnagraficaRedditi.RedditoConiugeSoggetto != null) redditisoggetto += (int)itemAnagraficaRedditi.RedditoConiugeSoggetto;
        if (itemAnagraficaRedditi.RedditoFamiliariSoggetto != null) redditisoggetto += (int)itemAnagraficaRedditi.RedditoFamiliariSoggetto;
        if (itemAnagraficaRedditi.RedditoDichiaranteEsente != null) redditisoggetto += (int)itemAnagraficaRedditi.RedditoDichiaranteEsente;
        if (itemAnagraficaRedditi.RedditoConiugeEsente != null) redditisoggetto += (int)itemAnagraficaRedditi.RedditoConiugeEsente;
        if (itemAnagraficaRedditi.RedditoAltroFamiliariEsente != null) redditisoggetto += (int)itemAnagraficaRedditi.RedditoAltroFamiliariEsente;
        int redditito = redditisoggetto;
        if (itemAnagraficaRedditi.RedditoAltroDichiaranteSoggetto != null) redditito += (int)itemAnagraficaRedditi.RedditoAltroDichiaranteSoggetto;
        if (itemAnagraficaRedditi.RedditoAltroConiugeSoggetto != null) redditito += (int)itemAnagraficaRedditi.RedditoAltroConiugeSoggetto;
        if (itemAnagraficaRedditi.RedditoAltroFamiliariSoggetto != null) redditito += (int)itemAnagraficaRedditi.RedditoAltroFamiliariSoggetto;
        if (itemAnagraficaRedditi.RedditoAltroDichiaranteEsente != null) redditito += (int)itemAnagraficaRedditi.RedditoAltroDichiaranteEsente;
        if (itemAnagraficaRedditi.RedditoAltroConiugeEsente != null) redditito += (int)itemAnagraficaRedditi.RedditoAltroConiugeEsente;
        if (itemAnagraficaRedditi.RedditoAltroFamiliariEsente != null) redditito += (int)itemAnagraficaRedditi.RedditoAltroFamiliariEsente;
        reddito = redditito;
        if (redditito != 0)
        {
          // The flag turns false when the first group is under 70% of the total, with integer
          // division. Example: 13999 of 20000 gives 69 and clears it; 14000 gives 70 and keeps it.
          // A zero total keeps it true.
          if (redditisoggetto == 0) swreddito = false;
          else if (redditisoggetto * 100 / redditito < 70) swreddito = false;
        }
      }
    }

    /// <summary>
    /// Builds the household counts for the month and passes them, with the half-year income, to
    /// TabelleAnf.DataAccess.TabelleAnfProvider; the table name and income level come back from the
    /// provider's properties after the call.
    /// </summary>
    public void CalcoloAnf(int mese, out decimal? valore, out string tabella, out int nucleo, out int livelloreddito, out decimal? reddito)
    {
      DateTime datainiziomese = new DateTime(anno, mese, 1);
      DateTime finemese = datainiziomese.AddMonths(1).AddDays(-1);
      valore = 0;
      tabella = string.Empty;
      nucleo = 1;
      reddito = 0;
      livelloreddito = 0;

      #region NucleoFamiliare
      // quota counts the worker and, when present, the spouse; nucleo counts every household
      // member included.
      int quota = 1;
      bool swinabileconiuge = false;
      int primafascia = 0;
      int secondafascia = 0;
      int terzafascia = 0;
      bool swaltri = false;
      // Spouses, members born after the month's end and excluded members are skipped; a null birth
      // date also drops out because a lifted comparison with null is false.
      foreach (var item in familiari.Where(x => x.Tipo != "C" && x.AnagraficaFamiliare.DataNascita <= finemese && x.swEsclusioneAnf != true))
      {
        // The age limit is 18 years, or 21 for students and apprentices. The limit is passed in
        // the year after it is reached, or in bridator year once the month is after the birth month.
        int anniapprendistato = item.AnagraficaFamiliare.DataNascita.Value.Year + 18;
        if (item.swStudenteApprendista == true) anniapprendistato += 3;
        // Children ("F" and "E") enter the first band and, if disabled, the third. Over the age
        // limit, a disabled child stays and is also counted in the second band; any other child is
        // removed again. Example: born in June, limit year equal to anno, month 7 is over the
        // limit.
        if (item.Tipo == "F" || item.Tipo == "E")
        {
          nucleo++;
          primafascia++;
          if (item.AnagraficaFamiliare.swInabile == true) terzafascia++;
          if ((this.anno > anniapprendistato) || (this.anno == anniapprendistato && mese > item.AnagraficaFamiliare.DataNascita.Value.Month))
          {
            if (item.AnagraficaFamiliare.swInabile == true) secondafascia++;
            else { nucleo--; primafascia--; }
          }
        }
        else
        {
          // Other members count while under the age limit, or at any age when disabled; a disabled
          // one also raises the third band and swaltri.
          if (!((this.anno > anniapprendistato) || (this.anno == anniapprendistato && mese > item.AnagraficaFamiliare.DataNascita.Value.Month)) || item.AnagraficaFamiliare.swInabile == true)
          {
            nucleo++;
            if (item.AnagraficaFamiliare.swInabile == true)
            {
              terzafascia++;
              swaltri = true;
            }
          }
        }
      }
      // Only the first non-excluded spouse in list order is counted.
      Familiare conuge = familiari.FirstOrDefault(x => x.Tipo == "C" && x.swEsclusioneAnf != true);
      if (conuge != null)
      {
        nucleo++;
        quota++;
        if (conuge.AnagraficaFamiliare.swInabile == true) swinabileconiuge = true;
      }
      TabelleAnf.DataAccess.TabelleAnfProvider tabellaprovider = new TabelleAnf.DataAccess.TabelleAnfProvider();

      bool swanf = true;
      // Months 1 to 6 use the income two years back and later months the one from one year back; a
      // false eligibility flag zeroes the allowance, while a null flag does not.
      if (mese <= 6)
      {
        if (reddito06 != null) reddito = reddito06;
        if (swreddito06 == false) swanf = false;
      }
      else
      {
        if (reddito12 != null) reddito = reddito12;
        if (swreddito12 == false) swanf = false;
      }
      // The last count, nucleo minus quota minus primafascia, equals the number of other members
      // counted. Example: worker, spouse, two children and one disabled parent give nucleo 5,
      // quota 2, primafascia 2, so 1.
      valore = tabellaprovider.CalcoloANF(datainiziomese, (decimal)reddito, quota, swinabileconiuge, primafascia, terzafascia, nucleo - quota - primafascia, swaltri);
      // The provider is still called, so Tabella and Livello are filled even when the value is
      // forced to 0.
      if (!swanf) valore = 0;
      tabella = tabellaprovider.Tabella;
      livelloreddito = tabellaprovider.Livello;
      #endregion
    }

    /// <summary>
    /// Each branch resets the personal, spouse, child, other and extra amounts, then fills them for
    /// the mode in TipoCalcoloDetrazioni; the Mensile modes give a monthly amount and the others an
    /// annual one.
    /// </summary>
    public void CalcoloDetrazioni()
    {
      // Used as the full 100% charge value in the single-parent first-child test.
      int arrotondahandicap = 100;
      int mese = this.Mese;
      // Mese 0 falls back to the current month, which fixes the month window for the charge tests
      // below.
      if (mese == 0) mese = Libreria.InfoGlobali.MeseCorrente;
      DateTime datainiziomese = new DateTime(anno, mese, 1);
      DateTime finemese = datainiziomese.AddMonths(1).AddDays(-1);
      DateTime datainizioanno = new DateTime(anno, 1, 1);
      DateTime fineanno = new DateTime(anno, 12, 31);
      int gioniinmese = DateTime.DaysInMonth(anno, mese);
      DetrazionePersonale = 0;
      DetrazioneConiuge = 0;
      DetrazioneFigli = 0;
      DetrazioneAltre = 0;
      DetrazioneUlteriore = 0;
      decimal mesi;
      switch (TipoCalcoloDetrazioni)
      {
        #region TipoCalcoloDetrazioni.MensileFamiliari
        // Counters are recomputed from familiari, overwriting any values set before the call.
        case TipoCalcoloDetrazioni.MensileFamiliari: //CALCOLO DETRAZIONI MENSILE IN BASE AI SINGOLI FAMILIARI A CARICO
          swConiuge = false;
          NumeroFigli = 0;
          NumeroAltri = 0;
          numerofiglirapportati = 0;
          NumeroFigli3Anni = 0;
          numprimo = 0;
          montedetrazionifigli = 0;
          DetrazionePersonale = CalcoloDetrazionePersonale();
          if (this.ImponibileBonus != 0) BonusFiscale = CalcoloBonusFiscale(this.Reddito, this.ImponibileBonus);
          foreach (var item in familiari)
          {
            // Members with a null or zero charge are skipped; the window test uses the full dates
            // against this month's first and last day.
            if (item.CaricoFiscale != null && item.CaricoFiscale != 0)
            {
              bool swcarico = true;
              if (item.DataInizioCaricoFiscale != null && item.DataInizioCaricoFiscale > finemese) swcarico = false;
              if (item.DataFineCaricoFiscale != null && item.DataFineCaricoFiscale < datainiziomese) swcarico = false;
              if (swcarico)
              {
                switch (item.Tipo)
                {
                  case "C":
                    //conuge
                    DetrazioneConiuge = CalcoloDetrazioneConiuge(1);
                    break;
                  case "F":
                    // Charge percentage as a fraction, e.g. 50 becomes 0.5.
                    this.familiarerapportato = (decimal)item.CaricoFiscale / 100;
                    bool sw3anni = false;
                    NumeroFigli++;
                    DateTime dt = ((DateTime)item.AnagraficaFamiliare.DataNascita).AddYears(3);
                    // A child counts as under three while the third birthday falls after the
                    // month's first day.
                    if (dt > datainiziomese) { NumeroFigli3Anni++; sw3anni = true; }
                    bool swanf = true;
                    // From 2022 on, a child whose 21st birthday is after the month's first day is
                    // left out of the child pot. In 2022 this happens from Mese 3 on, or earlier
                    // when the 21st birthday falls in 2022 and Mese is past its month; the test
                    // reads the Mese property, not the local fallback.
                    if (this.anno >= 2022)
                    {
                      DateTime dtf = ((DateTime)item.AnagraficaFamiliare.DataNascita).AddYears(21);
                      if (dtf > datainiziomese)
                      {
                        if (this.anno == 2022)
                        {
                          if ((dtf.Year == this.anno && Mese > dtf.Month) || Mese > 2) swanf = false;
                        }
                        else swanf = false;
                      }
                    }
                    if (swanf)
                    {
                      // For a single or widowed worker, the first child in familiari order with a
                      // 100% charge is priced both as a spouse and as a child; when the spouse
                      // amount is larger it is kept, the pot is emptied and numprimo marks the
                      // child as consumed. The child is not added to numerofiglirapportati in
                      // either case.
                      if ((this.StatoCivile == StatoCivile.Vedovo || this.StatoCivile == StatoCivile.CelibeNubile) && NumeroFigli == 1 && item.CaricoFiscale == arrotondahandicap)
                      {
                        decimal detrconiuge1 = CalcoloDetrazioneConiuge(1);
                        //CONTROLLO IN 1 FIGLIO
                        if (sw3anni) montedetrazionifigli = montedetrazionifigli + Math.Round((decimal)this.tabelladetrazioni.FigliValoreMinore3anni * this.familiarerapportato, 2);
                        else montedetrazionifigli = montedetrazionifigli + Math.Round((decimal)this.tabelladetrazioni.FigliValoreNormale * this.familiarerapportato, 2);
                        if (item.AnagraficaFamiliare.swInabile == true) montedetrazionifigli = montedetrazionifigli + (decimal)tabelladetrazioni.FigliValoreHandicap;
                        DetrazioneFigli = CalcoloDetrazioneFigli(1, 1);
                        if (detrconiuge1 > DetrazioneFigli) { DetrazioneConiuge = detrconiuge1; montedetrazionifigli = 0; numprimo = 1; }
                        // Cleared because the final child deduction is computed once after the
                        // loop.
                        DetrazioneFigli = 0;
                      }
                      else
                      {
                        numerofiglirapportati = numerofiglirapportati + this.familiarerapportato;
                        if (sw3anni) montedetrazionifigli = montedetrazionifigli + Math.Round((decimal)this.tabelladetrazioni.FigliValoreMinore3anni * this.familiarerapportato, 2);
                        else montedetrazionifigli = montedetrazionifigli + Math.Round((decimal)this.tabelladetrazioni.FigliValoreNormale * this.familiarerapportato, 2);
                        if (item.AnagraficaFamiliare.swInabile == true) montedetrazionifigli = montedetrazionifigli + (decimal)tabelladetrazioni.FigliValoreHandicap;
                      }
                    }
                    break;
                  case "A":
                  case "E":
                  case "N":
                  case "S":
                    // Each other dependant adds a one-month amount scaled by the charge
                    // percentage.
                    this.DetrazioneAltre = this.DetrazioneAltre + Math.Round(CalcoloDetrazioneAltri(1) * (decimal)item.CaricoFiscale / 100, 2);
                    NumeroAltri++;
                    break;
                }
              }
            }
          }
          // The divisor leaves out a child already converted to a spouse deduction; more than
          // three children add the fourth-child value per charge fraction before the income ratio.
          if (montedetrazionifigli != 0)
          {
            int figlidividendo = NumeroFigli - numprimo;
            if (figlidividendo > 3) montedetrazionifigli = montedetrazionifigli + Math.Round((decimal)tabelladetrazioni.FigliValore4figlio * numerofiglirapportati, 2);
            DetrazioneFigli = CalcoloDetrazioneFigli(figlidividendo, 1);
            // The large-family value is scaled by the average charge fraction and by 1/12.
            // Example: four children at 50% give 2/4 = 0.5, so FigliValoreNuclei4figli times 0.5
            // divided by 12.
            if (NumeroFigli > 3 && tabelladetrazioni.FigliValoreNuclei4figli != 0)
              DetrazioneFigli = DetrazioneFigli + (decimal)tabelladetrazioni.FigliValoreNuclei4figli * (numerofiglirapportati / figlidividendo) / 12;
          }
          // With the large-family flag and no child deduction, half the yearly large-family value
          // is given, divided by 12.
          if (this.swDetrazioniFamiglieNumerose == true && this.DetrazioneFigli == 0)
            this.DetrazioneFigli = Math.Round((decimal)tabelladetrazioni.FigliValoreNuclei4figli / 2 / 12, 2);
          break;
        #endregion
        #region TipoCalcoloDetrazioni.MensileGiorni
        // Counters and swConiuge are inputs here. A single or widowed worker with children gets a
        // spouse deduction for the first child, and only the remaining children enter the pot,
        // with under-three children capped at that count. Example: three children, two under
        // three, give two remaining children, both priced at the under-three value.
        case TipoCalcoloDetrazioni.MensileGiorni:
        case TipoCalcoloDetrazioni.MensileDodicesimi:
          DetrazionePersonale = CalcoloDetrazionePersonale();
          BonusFiscale = CalcoloBonusFiscale(this.Reddito, this.ImponibileBonus);
          if (this.StatoCivile == StatoCivile.Vedovo || this.StatoCivile == StatoCivile.CelibeNubile)
          {
            if (this.NumeroFigli != 0)
            {
              DetrazioneConiuge = CalcoloDetrazioneConiuge(1);
              if (this.NumeroFigli > 1)
              {
                int figligiorni = this.NumeroFigli - 1;
                int figligiorni3anni = this.NumeroFigli3Anni;
                if (this.NumeroFigli3Anni > figligiorni) figligiorni3anni = figligiorni;
                montedetrazionifigli = (figligiorni - figligiorni3anni) * tabelladetrazioni.FigliValoreNormale;
                montedetrazionifigli = montedetrazionifigli + (figligiorni3anni * tabelladetrazioni.FigliValoreMinore3anni);
                if (figligiorni > 3) montedetrazionifigli = montedetrazionifigli + (figligiorni * tabelladetrazioni.FigliValore4figlio);
                DetrazioneFigli = CalcoloDetrazioneFigli(figligiorni, 1);
                if (this.NumeroFigli > 3 && this.tabelladetrazioni.FigliValoreNuclei4figli != 0) DetrazioneFigli += (decimal)(this.tabelladetrazioni.FigliValoreNuclei4figli / 12);
              }
            }
          }
          else
          {
            if (this.swConiuge && this.StatoCivile == StatoCivile.Coniugato) DetrazioneConiuge = CalcoloDetrazioneConiuge(1);
            if (this.NumeroFigli != 0)
            {
              // Without the spouse flag the child pot and the large-family value are halved.
              if (this.swConiuge) mesi = 1; else mesi = (decimal).5;
              montedetrazionifigli = Math.Round((decimal)((this.NumeroFigli - this.NumeroFigli3Anni) * tabelladetrazioni.FigliValoreNormale) * mesi, 2);
              montedetrazionifigli += Math.Round((decimal)(this.NumeroFigli3Anni * tabelladetrazioni.FigliValoreMinore3anni) * mesi, 2);
              if (this.NumeroFigli > 3) montedetrazionifigli = montedetrazionifigli + Math.Round((decimal)(this.NumeroFigli * tabelladetrazioni.FigliValore4figlio) * mesi, 2);
              DetrazioneFigli = CalcoloDetrazioneFigli(this.NumeroFigli, 1);
              if (this.NumeroFigli > 3 && this.tabelladetrazioni.FigliValoreNuclei4figli != 0)
                DetrazioneFigli += (decimal)this.tabelladetrazioni.FigliValoreNuclei4figli * mesi / 12;
            }
          }
          // Other dependants get one month each without charge scaling.
          if (this.NumeroAltri != 0) DetrazioneAltre = CalcoloDetrazioneAltri(1) * this.NumeroAltri;
          break;
        #endregion
        #region TipoCalcoloDetrazioni.Annuale
        // Same structure as the monthly branch but for twelve months; only the bonus uses an
        // annualized income. Example: Reddito 10000 over 146 days gives 25000 for the bonus, while
        // the brackets still use 10000.
        case TipoCalcoloDetrazioni.Annuale:
          DetrazionePersonale = CalcoloDetrazionePersonale();
          decimal redditoannuale = this.Reddito;
          if (this.NumeroGiorni != 365 && this.NumeroGiorni != 0) redditoannuale = Libreria.FunzioniNumeriche.ToDecimal(redditoannuale * 365 / this.NumeroGiorni);
          BonusFiscale = CalcoloBonusFiscale(redditoannuale, this.ImponibileBonus);
          if (this.StatoCivile == StatoCivile.Vedovo || this.StatoCivile == StatoCivile.CelibeNubile)
          {
            if (this.NumeroFigli != 0)
            {
              DetrazioneConiuge = CalcoloDetrazioneConiuge(12);
              if (this.NumeroFigli > 1)
              {
                int figliannuo = this.NumeroFigli - 1;
                int figliannuo3anni = this.NumeroFigli3Anni;
                if (this.NumeroFigli3Anni > figliannuo) figliannuo3anni = figliannuo;
                montedetrazionifigli = (figliannuo - figliannuo3anni) * tabelladetrazioni.FigliValoreNormale;
                montedetrazionifigli = montedetrazionifigli + (figliannuo3anni * tabelladetrazioni.FigliValoreMinore3anni);
                if (figliannuo > 3) montedetrazionifigli = montedetrazionifigli + (figliannuo * tabelladetrazioni.FigliValore4figlio);
                DetrazioneFigli = CalcoloDetrazioneFigli(figliannuo, 12);
                if (this.NumeroFigli > 3 && this.tabelladetrazioni.FigliValoreNuclei4figli != 0)
                  DetrazioneFigli += (decimal)this.tabelladetrazioni.FigliValoreNuclei4figli;
              }
            }
          }
          else
          {
            if (this.swConiuge && this.StatoCivile == StatoCivile.Coniugato) DetrazioneConiuge = CalcoloDetrazioneConiuge(12);
            if (this.NumeroFigli != 0)
            {
              if (this.swConiuge) mesi = 1; else mesi = (decimal).5;
              montedetrazionifigli = Math.Round((decimal)((this.NumeroFigli - this.NumeroFigli3Anni) * tabelladetrazioni.FigliValoreNormale) * mesi, 2);
              montedetrazionifigli += Math.Round((decimal)(this.NumeroFigli3Anni * tabelladetrazioni.FigliValoreMinore3anni) * mesi, 2);
              if (this.NumeroFigli > 3) montedetrazionifigli = montedetrazionifigli + Math.Round((decimal)(this.NumeroFigli * tabelladetrazioni.FigliValore4figlio) * mesi, 2);
              DetrazioneFigli = CalcoloDetrazioneFigli(this.NumeroFigli, 12);
              if (this.NumeroFigli > 3 && this.tabelladetrazioni.FigliValoreNuclei4figli != 0)
                DetrazioneFigli = DetrazioneFigli + (decimal)this.tabelladetrazioni.FigliValoreNuclei4figli * mesi;
            }
          }
          if (this.NumeroAltri != 0) DetrazioneAltre = CalcoloDetrazioneAltri(12) * this.NumeroAltri;
          break;
        #endregion
        #region TipoCalcoloDetrazioni.AnnualeFamiliari TipoCalcoloDetrazioni.AnnualeMesilavorati
        case TipoCalcoloDetrazioni.AnnualeFamiliari:
        case TipoCalcoloDetrazioni.AnnualeMesilavorati:
          // AnnualeMesilavorati limits child months to the charge reference month and to worked
          // months; MeseConguaglio keeps this value afterwards.
          if (TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.AnnualeMesilavorati) MeseConguaglio = MeseRiferimentoCarichi;
          //CALCOLO DETRAZIONI ANNUALI IN BASE AI SINGOLI FAMILIARI A CARICO
          swConiuge = false;
          NumeroFigli = 0;
          NumeroAltri = 0;
          numerofiglirapportati = 0;
          NumeroFigli3Anni = 0;
          numprimo = 0;
          montedetrazionifigli = 0;
          DetrazionePersonale = CalcoloDetrazionePersonale();
          // The bonus income here is ImponibileBonus annualized by days, not Reddito.
          decimal redditoannualefamiliari = this.ImponibileBonus;
          if (this.NumeroGiorni != 365 && this.NumeroGiorni != 0) redditoannualefamiliari = Libreria.FunzioniNumeriche.ToDecimal(redditoannualefamiliari * 365 / this.NumeroGiorni);
          BonusFiscale = CalcoloBonusFiscale(redditoannualefamiliari, this.ImponibileBonus);
          // One Figli accumulator per month, indexed 1 to 12 like swCaricoMese; index 0 is created
          // but not used.
          Figli[] mesifigli = new Figli[13];
          for (int i = 0; i < 13; i++)
          {
            mesifigli[i] = new Figli();
          }
          foreach (var item in familiari)
          {
            if (item.CaricoFiscale != null && item.CaricoFiscale != 0)
            {
              bool swcarico = true;
              // Members are kept when their charge window overlaps the year; the month-level
              // selection happens in CalcoloMesiCarico.
              if (item.DataInizioCaricoFiscale != null && item.DataInizioCaricoFiscale > fineanno) swcarico = false;
              if (item.DataFineCaricoFiscale != null && item.DataFineCaricoFiscale < datainizioanno) swcarico = false;
              if (swcarico)
              {
                //CALCOLO MESI DI CARICO
                switch (item.Tipo)
                {
                  case "C":
                    //conuge
                    DetrazioneConiuge = CalcoloDetrazioneConiuge(CalcoloMesiCarico(item));
                    break;
                  case "F":
                    CalcoloMesiCarico(item);
                    // Child months stop at MeseConguaglio, while other dependants below always
                    // scan all twelve months.
                    for (int i = 1; i <= this.MeseConguaglio; i++)
                    {
                      if (item.swCaricoMese[i])
                      {
                        if (this.TipoCalcoloDetrazioni != TipoCalcoloDetrazioni.AnnualeMesilavorati || this.swMeseLavorato[i])
                        {
                          datainiziomese = new DateTime(anno, i, 1);
                          finemese = datainiziomese.AddMonths(1).AddDays(-1);
                          this.familiarerapportato = (decimal)item.CaricoFiscale / 100;
                          mesifigli[i].figli++;
                          mesifigli[i].figlirapportati = mesifigli[i].figlirapportati + this.familiarerapportato;
                          DateTime dt = ((DateTime)item.AnagraficaFamiliare.DataNascita).AddYears(3);
                          if (dt > datainiziomese) { mesifigli[i].figliminori3anni++; mesifigli[i].figliminori3annirapportati = mesifigli[i].figliminori3annirapportati + this.familiarerapportato; }
                          if (item.AnagraficaFamiliare.swInabile == true) mesifigli[i].figlihandicaprapportati = mesifigli[i].figlihandicaprapportati + this.familiarerapportato;
                        }
                      }
                    }
                    break;
                  case "A":
                  case "E":
                  case "N":
                  case "S":
                    CalcoloMesiCarico(item);
                    for (int i = 1; i <= 12; i++)
                    {
                      if (item.swCaricoMese[i])
                      {
                        if (this.TipoCalcoloDetrazioni != TipoCalcoloDetrazioni.AnnualeMesilavorati || this.swMeseLavorato[i])
                        {
                          // Each charged month adds a one-month amount scaled by the charge
                          // percentage.
                          this.DetrazioneAltre = this.DetrazioneAltre + Math.Round(CalcoloDetrazioneAltri(1) * (decimal)item.CaricoFiscale / 100, 2);
                        }
                      }
                    }
                    NumeroAltri++;
                    break;
                }
              }
            }
          }
          //CALCOLO DETRAZIONE FIGLI RAPPORTATA AI MESI
          int mesicarico = 0;
          // Each month gets its own pot and income ratio; NumeroFigli and NumeroFigli3Anni end up
          // as the monthly maxima, and mesicarico counts months with any child.
          for (int i = 1; i <= 12; i++)
          {
            decimal detrconiuge1 = 0;
            decimal detrfigli1 = 0;
            if (mesifigli[i].figli != 0) mesicarico++;
            if (mesifigli[i].figli > this.NumeroFigli) NumeroFigli = mesifigli[i].figli;
            if (mesifigli[i].figliminori3anni > this.NumeroFigli3Anni) NumeroFigli3Anni = mesifigli[i].figliminori3anni;
            //CONTROLLO IN 1 FIGLIO
            if ((this.StatoCivile == StatoCivile.Vedovo || this.StatoCivile == StatoCivile.CelibeNubile) && mesifigli[i].figli == 1 && mesifigli[i].figlirapportati == 1)
              detrconiuge1 = CalcoloDetrazioneConiuge(1);
            montedetrazionifigli = 0;
            // Children over three are priced by the charged fraction not under three, under-three
            // and disabled children by their own fractions, and more than three children add the
            // fourth-child value per charged fraction.
            if (mesifigli[i].figlirapportati > mesifigli[i].figliminori3annirapportati) montedetrazionifigli = montedetrazionifigli + Math.Round((decimal)this.tabelladetrazioni.FigliValoreNormale * (mesifigli[i].figlirapportati - mesifigli[i].figliminori3annirapportati), 2);
            if (mesifigli[i].figliminori3annirapportati > 0) montedetrazionifigli = montedetrazionifigli + Math.Round((decimal)this.tabelladetrazioni.FigliValoreMinore3anni * mesifigli[i].figliminori3annirapportati, 2);
            if (mesifigli[i].figlihandicaprapportati > 0) montedetrazionifigli = montedetrazionifigli + Math.Round((decimal)this.tabelladetrazioni.FigliValoreHandicap * mesifigli[i].figlihandicaprapportati, 2);
            if (mesifigli[i].figli > 3) montedetrazionifigli = montedetrazionifigli + Math.Round((decimal)tabelladetrazioni.FigliValore4figlio * mesifigli[i].figlirapportati, 2);
            detrfigli1 = CalcoloDetrazioneFigli(mesifigli[i].figli, 1);
            if ((this.StatoCivile == StatoCivile.Vedovo || this.StatoCivile == StatoCivile.CelibeNubile) && mesifigli[i].figli == 1 && mesifigli[i].figlirapportati == 1)
            {
              if (detrconiuge1 > detrfigli1) DetrazioneConiuge += detrconiuge1; else DetrazioneFigli += detrfigli1;
            }
            else DetrazioneFigli += detrfigli1;
          }
          // The large-family value is full when a spouse deduction exists or the worker is single
          // or widowed, otherwise halved; AnnualeMesilavorati also scales it by months with
          // children. Example: value 1200, half share, six months give 300.
          if (this.NumeroFigli > 3 && this.tabelladetrazioni.FigliValoreNuclei4figli != 0)
          {
            if (this.DetrazioneConiuge != 0 || this.StatoCivile == StatoCivile.Vedovo || this.StatoCivile == StatoCivile.CelibeNubile) mesi = 1; else mesi = (decimal)0.5;
            if (this.TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.AnnualeMesilavorati)
              DetrazioneNucleiNumerosi = Math.Round((decimal)this.tabelladetrazioni.FigliValoreNuclei4figli * mesi * mesicarico / 12, 2);
            else
              DetrazioneNucleiNumerosi = Math.Round((decimal)this.tabelladetrazioni.FigliValoreNuclei4figli * mesi, 2);
            DetrazioneFigli += DetrazioneNucleiNumerosi;
          }
          // With the flag set and no large-family amount, half the yearly value is pro-rated by
          // twelve months, or by worked months when swDetrazioniAnnualiMesiLavorati is set.
          if (this.swDetrazioniFamiglieNumerose == true && this.DetrazioneNucleiNumerosi == 0)
          {
            mesicarico = 12;
            if (this.swDetrazioniAnnualiMesiLavorati == true)
            { 
              mesicarico = 0;
              for (int i = 1; i <= 12; i++) if (this.swMeseLavorato[i]) mesicarico++;
            }
            DetrazioneNucleiNumerosi = Math.Round((decimal)tabelladetrazioni.FigliValoreNuclei4figli * mesicarico / 12 / 2, 2);
            this.DetrazioneFigli += DetrazioneNucleiNumerosi;
          }
          break;
          #endregion
      }
    }


    /// <summary>
    /// Marks the charged months of a member in swCaricoMese and returns how many count. The window
    /// runs from the charge start month to the end month, when those dates fall in the year. From
    /// 2022 on, a child is skipped up to and including the month of the 21st birthday, or for the
    /// whole year if that birthday comes later; in 2022 months 1 and 2 stay marked. Example: 21st
    /// birthday in May of the year gives months 6 to 12.
    /// </summary>
    internal int CalcoloMesiCarico(Familiare item)
    {
      for (int i = 0; i < 13; i++)
      {
        item.swCaricoMese[i] = false;
      }
      int datainizo = 1;
      int datafine = 12;
      if (item.DataInizioCaricoFiscale != null && ((DateTime)item.DataInizioCaricoFiscale).Year == anno) datainizo = ((DateTime)item.DataInizioCaricoFiscale).Month;
      if (item.DataFineCaricoFiscale != null && ((DateTime)item.DataFineCaricoFiscale).Year == anno) datafine = ((DateTime)item.DataFineCaricoFiscale).Month;
      int mesicarico = 0;
      string mesicarichi = string.Empty;
      for (int i = 1; i <= 12; i++)
      {
        if (i >= datainizo && i <= datafine)
        {
          if (this.anno >= 2022 && item.Tipo == "F")
          {
            DateTime finediapprendistato = ((DateTime)item.AnagraficaFamiliare.DataNascita).AddYears(21);
            if (finediapprendistato.Year == anno)
            {
              if (finediapprendistato.Month >= i && (this.anno != 2022 || i > 2)) continue;
            }
            else
            {
              if (finediapprendistato.Year > anno && (this.anno != 2022 || i > 2)) continue;
            }
          }
          item.swCaricoMese[i] = true;
          // In AnnualeMesilavorati a marked month counts only if worked and not after
          // MeseConguaglio; other modes count every marked month.
          if (this.TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.AnnualeMesilavorati)
          {
            if (item.swCaricoMese[i] && this.swMeseLavorato[i] && i <= MeseConguaglio)
              mesicarico++;
          }
          else { mesicarico++; }
        }
      }
      item.MesiCarico = mesicarico;
      return mesicarico;

    }

    /// <summary>
    /// Same month marking and counting as CalcoloMesiCarico, without the age-21 exclusion for
    /// children.
    /// </summary>
    internal int CalcoloMesiCaricoRegionale(Familiare item)
    {
      for (int i = 0; i < 13; i++)
      {
        item.swCaricoMese[i] = false;
      }
      int datainizo = 1;
      int datafine = 12;
      if (item.DataInizioCaricoFiscale != null && ((DateTime)item.DataInizioCaricoFiscale).Year == anno)
        datainizo = ((DateTime)item.DataInizioCaricoFiscale).Month;
      if (item.DataFineCaricoFiscale != null && ((DateTime)item.DataFineCaricoFiscale).Year == anno) datafine = ((DateTime)item.DataFineCaricoFiscale).Month;
      int mesicarico = 0;
      string mesicarichi = string.Empty;
      for (int i = 1; i <= 12; i++)
      {
        if (i >= datainizo && i <= datafine)
        {
          item.swCaricoMese[i] = true;
          if (this.TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.AnnualeMesilavorati)
          {
            if (item.swCaricoMese[i] && this.swMeseLavorato[i] && i <= MeseConguaglio)
              mesicarico++;
          }
          else { mesicarico++; }
        }

      }
      item.MesiCarico = mesicarico;
      return mesicarico;

    }

    #region FUNZIONI
    /// <summary>
    /// Three income brackets: up to Limite1 the full Valore1; up to Limite2 Valore2 plus the
    /// corrective times the remaining-distance ratio; up to Limite3 Valore2 times the ratio; above,
    /// 0. Ratios are truncated to four decimals. Example: a distance of 5000 with a divisor of 7000
    /// gives 0.714285…, truncated to 0.7142.
    /// </summary>
    private decimal CalcoloDetrazionePersonale()
    {
      if (swPensione) return CalcoloDetrazionePensione();
      if (swEsclDetrazioniPersonali || NumeroGiorni < 0) return 0;
      bool mensile = false;
      if (TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.MensileDodicesimi || TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.MensileFamiliari || TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.MensileGiorni) mensile = true;
      int mese = Mese;
      if (mese == 0) mese = Libreria.InfoGlobali.MeseCorrente;
      int gioniinmese = DateTime.DaysInMonth(anno, mese);
      decimal detrazione = 0;
      decimal minimo = 0;
      decimal divisore = 1;
      if (Reddito <= tabelladetrazioni.PersonaleLimite1) detrazione = (decimal)tabelladetrazioni.PersonaleValore1;
      else if (Reddito > tabelladetrazioni.PersonaleLimite1 && Reddito <= tabelladetrazioni.PersonaleLimite2)
      {
        divisore = ((decimal)tabelladetrazioni.PersonaleLimite2 - Reddito) / (decimal)tabelladetrazioni.PersonaleDivisore2;
        divisore = Math.Truncate(divisore * 10000) / 10000;
        detrazione = (decimal)tabelladetrazioni.PersonaleValore2 + Math.Round((decimal)tabelladetrazioni.PersonaleCorrettivo * divisore, 2);
      }
      else if (Reddito > tabelladetrazioni.PersonaleLimite2 && Reddito <= tabelladetrazioni.PersonaleLimite3)
      { 
        divisore = ((decimal)tabelladetrazioni.PersonaleLimite3 - Reddito) / (decimal)tabelladetrazioni.PersonaleDivisore3;
        divisore = Math.Truncate(divisore * 10000) / 10000;
        detrazione = Math.Round((decimal)tabelladetrazioni.PersonaleValore2 * divisore, 2);
      }
      //correttivo sui redditi
      if (this.anno < 2022)
      {
        // Before 2022, one corrective band adds its value; each band excludes its lower limit and
        // includes its upper one.
        if (Reddito > tabelladetrazioni.PersonaleLimiteCorrettivi && Reddito <= tabelladetrazioni.PersonaleLimiteCorrettivo1) detrazione += (decimal)tabelladetrazioni.PersonaleValoreCorrettivo1;
        else if (Reddito > tabelladetrazioni.PersonaleLimiteCorrettivo1 && Reddito <= tabelladetrazioni.PersonaleLimiteCorrettivo2) detrazione += (decimal)tabelladetrazioni.PersonaleValoreCorrettivo2;
        else if (Reddito > tabelladetrazioni.PersonaleLimiteCorrettivo2 && Reddito <= tabelladetrazioni.PersonaleLimiteCorrettivo3) detrazione += (decimal)tabelladetrazioni.PersonaleValoreCorrettivo3;
        else if (Reddito > tabelladetrazioni.PersonaleLimiteCorrettivo3 && Reddito <= tabelladetrazioni.PersonaleLimiteCorrettivo4) detrazione += (decimal)tabelladetrazioni.PersonaleValoreCorrettivo4;
        else if (Reddito > tabelladetrazioni.PersonaleLimiteCorrettivo4 && Reddito <= tabelladetrazioni.PersonaleLimiteCorrettivo5) detrazione += (decimal)tabelladetrazioni.PersonaleValoreCorrettivo5;
      }
      // For 2021, and for 2020 from month 7 or with second-semester days, an extra amount tapers:
      // base plus corrective times (35000 − Reddito)/7000, then base times (40000 − Reddito)/5000.
      // Example for 2021: Reddito 31500 gives 960 + 120 = 1080; Reddito 37500 gives 480. In 2020
      // the base and corrective are halved.
      if (this.anno == 2021 || (this.anno == 2020 && (this.Mese >= 7 || this.NumeroGiorniSecondoSemestre != 0)))
      {
        decimal detrazioneulteriore = 0;
        decimal detrazioneulteriorebase = 960;
        decimal detrazioneulteriorecorrettivo = 240;
        if (this.anno == 2020)
        {
          detrazioneulteriorebase = 480;
          detrazioneulteriorecorrettivo = 120;
        }
        if (!mensile)
          if (NumeroGiorni == 365 && NumeroGiorniSecondoSemestre == 0) NumeroGiorniSecondoSemestre = 184;
        if (Reddito > 28000 && Reddito <= 35000)
        {
          divisore = (35000 - Reddito) / 7000;
          divisore = Math.Truncate(divisore * 10000) / 10000;
          detrazioneulteriore = detrazioneulteriorebase + Math.Round((decimal)detrazioneulteriorecorrettivo * (decimal)divisore, 2);
        }
        else if (Reddito > 35000 && Reddito <= 40000)
        {
          divisore = (40000 - Reddito) / 5000;
          divisore = Math.Truncate(divisore * 10000) / 10000;
          detrazioneulteriore = Math.Round((decimal)detrazioneulteriorebase * (decimal)divisore, 2);
        }
        this.DetrazioneUlteriore = detrazioneulteriore;
      }
      // The twelfth path applies when NumeroGiorni is 99, or in MensileDodicesimi mode when it
      // equals the month's days; the extra amount is included before dividing by 12.
      if (mensile && (NumeroGiorni == 99 || (NumeroGiorni == gioniinmese && this.TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.MensileDodicesimi)))
        detrazione = Math.Round((detrazione + this.DetrazioneUlteriore) / 12, 2);
      else
      {
        // Otherwise the amount is pro-rated by days/365; the extra amount is pro-rated over 184 in
        // 2020 (monthly days or second-semester days) and over 365 otherwise. Example: 2020
        // annual, extra 480, 92 second-semester days add 240.
        detrazione = Math.Round(detrazione * NumeroGiorni / 365, 2);
        if (mensile)
        {
          if (this.anno == 2020) detrazione = detrazione + Math.Round((decimal)this.DetrazioneUlteriore * NumeroGiorni / 184, 2);
          else detrazione = detrazione + Math.Round((decimal)this.DetrazioneUlteriore * NumeroGiorni / 365, 2);
        }
        else
        {
          if (this.anno == 2020)
            detrazione = detrazione + Math.Round((decimal)this.DetrazioneUlteriore * NumeroGiorniSecondoSemestre / 184, 2);
          else
            detrazione = detrazione + Math.Round((decimal)this.DetrazioneUlteriore * NumeroGiorni / 365, 2);
        }
        // With the seasonal flag and both agricultural values non-zero, the monthly day-based and
        // family-based modes replace the whole amount with twice the table minimum divided by
        // planned days times worked days.
        if (datiannuali != null && datiannuali.swDetrazioniStagionali == true
            && !Libreria.FunzioniNumeriche.IsNullOrZero(GiornatePrevisteAgricoli) && !Libreria.FunzioniNumeriche.IsNullOrZero(GiorniLavoratiAgricoli))
          if (TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.MensileGiorni || TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.MensileFamiliari)
            detrazione = Math.Round((decimal)(tabelladetrazioni.PersonaleValoreMinimo * 2) / (decimal)GiornatePrevisteAgricoli * (decimal)GiorniLavoratiAgricoli, 2);
      }
      // From 2022 on, annual modes add only the second corrective band.
      if (!mensile && this.anno >= 2022)
      {
        if (Reddito > tabelladetrazioni.PersonaleLimiteCorrettivo1 && Reddito <= tabelladetrazioni.PersonaleLimiteCorrettivo2) detrazione += (decimal)tabelladetrazioni.PersonaleValoreCorrettivo2;
      }
      // Annual modes up to Limite1 get a floor at the minimum, doubled for TipoAssunzione "D",
      // unless the exclusion flag is set; the floor applies after the day pro-rating.
      if (!mensile && Reddito <= tabelladetrazioni.PersonaleLimite1)
      {
        minimo = (decimal)tabelladetrazioni.PersonaleValoreMinimo;
        if (this.TipoAssunzione == "D") minimo = minimo * 2;
        if (!this.swEsclusioneDetrazioneMinima)
          if (detrazione < minimo) detrazione = minimo;
      }
      // From 2025 on with a non-zero ImponibileBonus, an extra 1000 applies between 20000 and
      // 32000, tapering to 0 at 40000, then pro-rated by days/365 in every mode. Example: Reddito
      // 36000 gives 500; over 73 days, 100.
      if (this.anno >= 2025)
        if (this.ImponibileBonus != 0)
        {
          decimal detrazioneulteriore = 0;
          if (Reddito > 20000 && Reddito <= 32000)
          {
            detrazioneulteriore = 1000;
          }
          else if (Reddito > 32000 && Reddito <= 40000)
          {
            divisore = (40000 - Reddito) / 8000;
            divisore = Math.Truncate(divisore * 10000) / 10000;
            detrazioneulteriore = Math.Round(1000 * (decimal)divisore, 2);
          }
          detrazioneulteriore = Math.Round(detrazioneulteriore * NumeroGiorni / 365, 2);
          detrazione += detrazioneulteriore;
        }
      return detrazione;

    }

    /// <summary>
    /// Before 2025 the bonus is 0. From 2025 on the rate is chosen from the income band and applied
    /// to the taxable base with two-decimal rounding. Example: reddito 12000 selects 5.3, so
    /// imponibile 1000 gives 53.00.
    /// </summary>
    private decimal CalcoloBonusFiscale(decimal reddito, decimal imponibile)
    {
      decimal bonus = 0;
      if (this.anno >= 2025)
      {
        if (reddito > 0 && reddito <= 8500) this.AliquotaBonusFiscale = (decimal)7.1;
        else if (reddito > 8500 && reddito <= 15000) this.AliquotaBonusFiscale = (decimal)5.3;
        else if (reddito > 15000 && reddito <= 20000) this.AliquotaBonusFiscale = (decimal)4.8;
        bonus = Libreria.FunzioniNumeriche.Arrotonda(imponibile * this.AliquotaBonusFiscale / 100, 2);
      }
      return bonus;
    }

    /// <summary>
    /// Same three-bracket shape with the pension fields, but with no extra amount and no day
    /// pro-rating: monthly modes divide by 12, and annual modes apply the minimum floor up to
    /// PensioneLimite1.
    /// </summary>
    private decimal CalcoloDetrazionePensione()
    {
      if (swEsclDetrazioniPersonali) return 0;
      bool mensile = false;
      if (TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.MensileDodicesimi || TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.MensileFamiliari || TipoCalcoloDetrazioni == TipoCalcoloDetrazioni.MensileGiorni) mensile = true;
      decimal detrazione = 0;
      decimal minimo = 0;
      decimal divisore = 1;
      if (Reddito <= tabelladetrazioni.PensioneLimite1) detrazione = (decimal)tabelladetrazioni.PensioneValore1;
      else if (Reddito > tabelladetrazioni.PensioneLimite1 && Reddito <= tabelladetrazioni.PensioneLimite2)
      {
        divisore = ((decimal)tabelladetrazioni.PensioneLimite2 - Reddito) / tabelladetrazioni.PensioneDivisore2;
        divisore = Math.Truncate(divisore * 10000) / 10000;
        detrazione = (decimal)tabelladetrazioni.PensioneValore2 + Math.Round((decimal)tabelladetrazioni.PensioneCorrettivo * divisore, 2);
      }
      else if (Reddito > tabelladetrazioni.PensioneLimite2 && Reddito <= tabelladetrazioni.PensioneLimite3)
      {
        divisore = ((decimal)tabelladetrazioni.PensioneLimite3 - Reddito) / tabelladetrazioni.PensioneDivisore3;
        divisore = Math.Truncate(divisore * 10000) / 10000;
        detrazione = Math.Round((decimal)tabelladetrazioni.PensioneValore2 * divisore, 2);
      }
      if (mensile)
      {
        detrazione = Math.Round(detrazione / 12, 2);
      }
      else
        if (Reddito <= tabelladetrazioni.PensioneLimite1)
      {
        minimo = (decimal)tabelladetrazioni.PensioneValoreMinimo;
        if (!this.swEsclusioneDetrazioneMinima)
          if (detrazione < minimo) detrazione = minimo;
      }
      return detrazione;
    }

    /// <summary>
    /// Income 0 gives 0. Up to Limite1 the amount falls from Valore1 by the corrective times
    /// Reddito/Limite1; between Limite1 and Limite2 it is the flat Valore2 plus one corrective
    /// band; up to Limite3 it is Valore2 times (Limite3 − Reddito)/Limite2; above, 0. Other month
    /// counts scale by months/12, e.g. 6 months halve it.
    /// </summary>
    private decimal CalcoloDetrazioneConiuge(int numeromesi)
    {
      decimal detrazione = 0;
      decimal divisore = 1;
      if (this.Reddito != 0)
      {
        if (Reddito <= tabelladetrazioni.ConiugeLimite1)
        {
          divisore = Reddito / (decimal)tabelladetrazioni.ConiugeLimite1;
          divisore = Math.Truncate(divisore * 10000) / 10000;
          detrazione = (decimal)tabelladetrazioni.ConiugeValore1 - Math.Round((decimal)tabelladetrazioni.ConiugeCorrettivo * (decimal)divisore, 2);
        }
        else if (Reddito > tabelladetrazioni.ConiugeLimite1 && Reddito <= tabelladetrazioni.ConiugeLimite2)
        {
          detrazione = (decimal)tabelladetrazioni.ConiugeValore2;
          if (Reddito > tabelladetrazioni.ConiugeLimiteCorrettivi && Reddito <= tabelladetrazioni.ConiugeLimiteCorrettivo1) detrazione += (decimal)tabelladetrazioni.ConiugeValoreCorrettivo1;
          else if (Reddito > tabelladetrazioni.ConiugeLimiteCorrettivo1 && Reddito <= tabelladetrazioni.ConiugeLimiteCorrettivo2) detrazione += (decimal)tabelladetrazioni.ConiugeValoreCorrettivo2;
          else if (Reddito > tabelladetrazioni.ConiugeLimiteCorrettivo2 && Reddito <= tabelladetrazioni.ConiugeLimiteCorrettivo3) detrazione += (decimal)tabelladetrazioni.ConiugeValoreCorrettivo3;
          else if (Reddito > tabelladetrazioni.ConiugeLimiteCorrettivo3 && Reddito <= tabelladetrazioni.ConiugeLimiteCorrettivo4) detrazione += (decimal)tabelladetrazioni.ConiugeValoreCorrettivo4;
          else if (Reddito > tabelladetrazioni.ConiugeLimiteCorrettivo4 && Reddito <= tabelladetrazioni.ConiugeLimiteCorrettivo5) detrazione += (decimal)tabelladetrazioni.ConiugeValoreCorrettivo5;
        }
        else if (Reddito > tabelladetrazioni.ConiugeLimite2 && Reddito <= tabelladetrazioni.ConiugeLimite3)
        {
          divisore = ((decimal)tabelladetrazioni.ConiugeLimite3 - this.Reddito) / (decimal)tabelladetrazioni.ConiugeLimite2;
          divisore = Math.Truncate(divisore * 10000) / 10000;
          detrazione = Math.Round((decimal)tabelladetrazioni.ConiugeValore2 * divisore, 2);
        }
        if (numeromesi != 12) detrazione = Math.Round(detrazione * numeromesi / 12, 2);
      }
      return detrazione;
    }

    /// <summary>
    /// The income ceiling grows by FigliLimiteAggiuntivo for each child after the first, and the
    /// pot is multiplied by the remaining share of that ceiling. Example: if FigliLimite1 were
    /// 90000 and the step 15000, three children give 120000, and Reddito 30000 gives a ratio of
    /// 0.75. Zero or one child keeps FigliLimite1.
    /// </summary>
    private decimal CalcoloDetrazioneFigli(int numerofigli, int numeromesi)
    {
      decimal detrazione = 0;
      decimal divisore = 1;
      if (this.Reddito != 0)
      {
        decimal redditomassimo = (decimal)tabelladetrazioni.FigliLimite1;
        if (numerofigli > 1) redditomassimo = redditomassimo + (tabelladetrazioni.FigliLimiteAggiuntivo * (numerofigli - 1));
        if (Reddito <= redditomassimo)
        {
          divisore = (redditomassimo - Reddito) / redditomassimo;
          divisore = Math.Truncate(divisore * 10000) / 10000;
          detrazione = Math.Round(montedetrazionifigli * divisore, 2);
        }
        if (numeromesi != 12) detrazione = Math.Round(detrazione * numeromesi / 12, 2);
      }
      return detrazione;
    }

    /// <summary>
    /// The amount falls linearly from AltriValore1 at zero income to 0 at AltriLimite1, then is
    /// scaled by months/12.
    /// </summary>
    private decimal CalcoloDetrazioneAltri(int numeromesi)
    {
      decimal detrazione = 0;
      decimal divisore = 1;
      if (Reddito != 0)
      {
        if (Reddito <= tabelladetrazioni.AltriLimite1)
        {
          divisore = ((decimal)tabelladetrazioni.AltriLimite1 - Reddito) / (decimal)tabelladetrazioni.AltriLimite1;
          divisore = Math.Truncate(divisore * 10000) / 10000;
          detrazione = Math.Round((decimal)tabelladetrazioni.AltriValore1 * divisore, 2);
        }
        if (numeromesi != 12) detrazione = Math.Round(detrazione * numeromesi / 12, 2);
      }
      return detrazione;
    }

    /// <summary>
    /// Uses its own year and month, not the fields. Counting children born by the month's end (null
    /// birth dates drop out): one child gives 0; two give 2 only if one is under ten at the month's
    /// first day; three or more give 3 only if one is under eighteen. With no children the default
    /// branch also returns 0, because no child is under eighteen.
    /// </summary>
    public int GetFamiliariL2132023(int anno, int mese)
    {
      DateTime datainiziomese = new DateTime(anno, mese, 1);
      DateTime datafinemese = datainiziomese.AddMonths(1).AddDays(-1);
      DateTime datainiziocoppia = datainiziomese.AddYears(-18);
      DateTime datainiziounico = datainiziomese.AddYears(-10);
      int tipodetrazione = 0;
      bool swminore18 = false;
      bool swminore10 = false;
      foreach (var item in familiari.Where(x => x.Tipo == "F" && x.AnagraficaFamiliare.DataNascita <= datafinemese))
      {
        tipodetrazione++;
        if (item.AnagraficaFamiliare.DataNascita > datainiziocoppia) swminore18 = true;
        if (item.AnagraficaFamiliare.DataNascita > datainiziounico) swminore10 = true;
      }
      switch (tipodetrazione)
      {
        case 1:
          tipodetrazione = 0;
          break;
        case 2:
          if (!swminore10) tipodetrazione = 0;
          break;
        default:
          tipodetrazione = 3;
          if (!swminore18) tipodetrazione = 0;
          break;
      }
      return tipodetrazione;
    }
    #endregion
  }
}
