/*
 * Collects the inputs of a labour cost calculation and derives hourly, annual and
 * construction-sector costs and percentage shares from them. Input properties keep a backing field
 * and, when set, raise OnPropertyChanged for themselves and for the derived properties that read
 * them. Derived properties recompute in their getters on every read, so their setters store a
 * field nothing reads and only raise names. Hourly pay, indirect items, TFR quotas and
 * contributions build the hourly total. TFR over worked hours, annual pay, INPS, IRAP and INAIL
 * build the annual total. Only the two INAIL rate setters write other properties, so each rate
 * must be set after the amounts it multiplies.
 */
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPaghe;
using LibreriaPaghe.Elementi;
using System;

namespace CostoLavoro.Model
{
    /// <summary>
    /// Inherits OnPropertyChanged and TotaleOreEffettivoLavoro. TotaleOreEffettivoLavoro is the
    /// hour count that turns hourly figures into annual ones in TFRAnno, PercCostiDiretti and
    /// PercCostiInDiretti.
    /// </summary>
    public class CostoLavoroCalcolo : DatiInComune
    {
        #region Dati Generali
        /// <summary>
        /// Descriptive data kept as plain auto-properties; setting them raises no change
        /// notification.
        /// </summary>
        public string? Azienda { get; set; }
        public string? Attivita { get; set; }
        public string? Contratto { get; set; }
        public string? Settore { get; set; }
        public string? Dipendente { get; set; }
        public string? Qualifica { get; set; }
        #endregion

        #region Durc
        /// <summary>
        /// Plain boolean switches that raise no change notification when set.
        /// </summary>
        public bool swDecontribuzioneSUD { get; set; }
        public bool swFIS1{ get; set; }
        public bool swFIS5 { get; set; }
        public bool swFIS15 { get; set; }

        #endregion
        #region RetribuzioneGenerale
        /// <summary>
        /// Kept apart from ContributiIrap: only ContributiIrap is added into INPSIRAPAnno and so
        /// into TotaleCostoAnnuo.
        /// </summary>
        public decimal? Irap { get; set; }
        public decimal? RetribuzioneMensile { get; set; }
        public decimal? RetribuzioneGiornaliera { get; set; }
        private decimal? retribuzioneoraria;
        /// <summary>
        /// Base of both hourly chains. It is the first term of CostoTotaleOrario and
        /// CostoEdileRetribuzioneDiretta, the source of CostoEdileAltreFestivita, and the divisor
        /// of PercTotaleOrario and the three CostoEdilePerc values, so the setter raises the
        /// dependents a bound view must re-read.
        /// </summary>
        public decimal? RetribuzioneOraria
        {
            get { return retribuzioneoraria; }
            set { retribuzioneoraria = value;
                  OnPropertyChanged("RetribuzioneOraria");
                  OnPropertyChanged("CostoTotaleOrario");
                  OnPropertyChanged("CostoEdileRetribuzioneDiretta");
                  OnPropertyChanged("CostoEdileAltreFestivita");
            }
        }
        private decimal? retribuzioneannua;
        /// <summary>
        /// Enters TotaleCostoAnnuo as is and is the base that TassoInail multiplies. Changing it
        /// afterwards does not recompute ContributiInail, which only the rate setters write.
        /// </summary>
        public decimal? RetribuzioneAnnua
        {
            get { return retribuzioneannua; }
            set { retribuzioneannua = value; OnPropertyChanged("RetribuzioneAnnua"); }
        }
        public int? GGSettimanali { get; set; }
        #endregion

        #region Contributi
        private decimal? contributiinps;
        /// <summary>
        /// Annual INPS amount, summed with ContributiIrap into INPSIRAPAnno.
        /// </summary>
        public decimal? ContributiInps
        {
            get { return contributiinps; }
            set { contributiinps = value; OnPropertyChanged("ContributiInps"); OnPropertyChanged("INPSIRAPAnno"); }
        }
        private decimal? contributiirap;
        /// <summary>
        /// Raises both INPSIRAPAnno and TotaleCostoAnnuo, since the second adds the first.
        /// </summary>
        public decimal? ContributiIrap
        {
            get { return contributiirap; }
            set { contributiirap = value;
                OnPropertyChanged("ContributiIrap");
                OnPropertyChanged("INPSIRAPAnno");
                OnPropertyChanged("TotaleCostoAnnuo");
            }
        }
        private decimal? contributiinail;

        /// <summary>
        /// Written by TassoInail from annual pay and by TassoEdileInail from the hourly indirect
        /// cost. It holds whatever the last rate setter that passed its checks produced.
        /// </summary>
        public decimal? ContributiInail
        {
            get { return contributiinail; }
            set { contributiinail = value; OnPropertyChanged("ContributiInail"); }
        }
        private decimal? tassoinail;
        /// <summary>
        /// Rate per thousand of annual pay: with RetribuzioneAnnua 30000 and a rate of 15,
        /// ContributiInail becomes 30000 × 15 / 1000 = 450.00.
        /// </summary>
        public decimal? TassoInail
        {
            get { return tassoinail; }
            set { tassoinail = value;
                  OnPropertyChanged("TassoInail");
                  // A null or zero rate leaves ContributiInail at bridator previous value rather than
                  // clearing it.
                  if (!FunzioniNumeriche.IsNullOrZero(tassoinail))
                  {
                      // Without annual pay there is nothing to apply the rate to, so
                      // ContributiInail again keeps its previous value; RetribuzioneAnnua must
                      // therefore be set before the rate.
                      if (!FunzioniNumeriche.IsNullOrZero(RetribuzioneAnnua))
                      ContributiInail = Math.Round((decimal)RetribuzioneAnnua * (decimal)TassoInail / 1000, 2);
                  }
                // Raised whether or not ContributiInail changed, since TotaleCostoAnnuo adds
                // ContributiInail.
                OnPropertyChanged("TotaleCostoAnnuo");
            }
        }
        private decimal? tassoedileinail;
        /// <summary>
        /// Rate per thousand applied to hourly figures, setting both the general INAIL amount and
        /// the construction one in one step; a null or zero rate leaves both unchanged.
        /// </summary>
        public decimal? TassoEdileInail
        {
            get { return tassoedileinail; }
            set { tassoedileinail = value;
                  OnPropertyChanged("TassoEdileInail");
                if (!FunzioniNumeriche.IsNullOrZero(TassoEdileInail))
                {
                    // Overwrites any value TassoInail wrote, this time using the hourly eight-item
                    // indirect sum: with CostoRetribuzioneIndiretta 3.00 and a rate of 60, 3.00 ×
                    // 60 / 1000 = 0.18.
                    ContributiInail = Math.Round((decimal)CostoRetribuzioneIndiretta * (decimal)TassoEdileInail / 1000, 2);
                    // Uses the cumulative construction figure, which already contains hourly pay:
                    // 12.20 × 60 / 1000 = 0.732, rounded to 0.73.
                    CostoEdileInail = Math.Round((decimal)CostoEdileRetribuzioneInDiretta * (decimal)TassoEdileInail / 1000, 2);
                }
                // Raised even when the rate was null or zero. CostoEdileInail is an auto-property
                // with no notification of its own, so these explicit names are what make
                // CostoEdileAltriOneri and its percentage refresh.
                OnPropertyChanged("ContributiInail");
                OnPropertyChanged("CostoEdileInail");
                OnPropertyChanged("CostoEdileAltriOneri");
                OnPropertyChanged("CostoEdilePercAltriOneri");
            }
        }
        #endregion

        /// <summary>
        /// Plain auto-properties that raise no change notification when set.
        /// </summary>
        public decimal? OrePermessiRetribuiti { get; set; }
        public int FestivitaDomenica { get;set; }
        #region Retribuzione Indiretta
        /// <summary>
        /// Each Costo item of indirect pay raises CostoRetribuzioneIndiretta when set and each Perc
        /// item raises PercRetribuzioneIndiretta, because those two getters sum the items of their
        /// kind.
        /// </summary>
        private decimal? costoferie;
        public decimal? CostoFerie
        {
            get { return costoferie; }
            set { costoferie = value; OnPropertyChanged("CostoFerie"); OnPropertyChanged("CostoRetribuzioneIndiretta");}
        }
        private decimal? percferie;
        public decimal? PercFerie
        {
            get { return percferie; }
            set { percferie = value; OnPropertyChanged("PercFerie");
                  OnPropertyChanged("PercRetribuzioneIndiretta");
            }
        }
        private decimal? costoexfestivita;
        public decimal? CostoExFestivita
        {
            get { return costoexfestivita; }
            set { costoexfestivita = value; OnPropertyChanged("CostoExFestivita");
                  OnPropertyChanged("CostoRetribuzioneIndiretta");
            }
        }
        private decimal? percexfestivita;
        public decimal? PercExFestivita
        {
            get { return percexfestivita; }
            set { percexfestivita = value; OnPropertyChanged("PercExFestivita");
                  OnPropertyChanged("PercRetribuzioneIndiretta");
            }
        }
        private decimal? costoexpermessi;
        public decimal? CostoPermessi
        {
            get { return costoexpermessi; }
            set { costoexpermessi = value; OnPropertyChanged("CostoPermessi");
                  OnPropertyChanged("CostoRetribuzioneIndiretta");
            }
        }
        private decimal? percpermessi;
        public decimal? PercPermessi
        {
            get { return percpermessi; }
            set { percpermessi = value; OnPropertyChanged("PercPermessi");
                  OnPropertyChanged("PercRetribuzioneIndiretta");
            }
        }
        private decimal? costomalattiainfortuniomaternita;
        public decimal? CostoMalattiaInfortunioMaternita
        {
            get { return costomalattiainfortuniomaternita; }
            set { costomalattiainfortuniomaternita = value; OnPropertyChanged("CostoMalattiaInfortunioMaternita");
                  OnPropertyChanged("CostoRetribuzioneIndiretta");
            }
        }
        private decimal? percmalattiainfortuniomaternita;
        public decimal? PercMalattiaInfortunioMaternita
        {
            get { return percmalattiainfortuniomaternita; }
            set { percmalattiainfortuniomaternita = value; OnPropertyChanged("PercMalattiaInfortunioMaternita");
                  OnPropertyChanged("PercRetribuzioneIndiretta");
            }
        }
        private decimal? costofestivitadomenica;
        public decimal? CostoFestivitaDomenica
        {
            get { return costofestivitadomenica; }
            set { costofestivitadomenica = value; OnPropertyChanged("CostoFestivitaDomenica");
                  OnPropertyChanged("CostoRetribuzioneIndiretta");
            }
        }
        private decimal? percfestivitadomenica;
        public decimal? PercFestivitaDomenica
        {
            get { return percfestivitadomenica; }
            set { percfestivitadomenica = value; OnPropertyChanged("PercFestivitaDomenica");
                  OnPropertyChanged("PercRetribuzioneIndiretta");
            }
        }
        private decimal? costofestivitagglavorativi;
        public decimal? CostoFestivitaGGLavorativi
        {
            get { return costofestivitagglavorativi; }
            set { costofestivitagglavorativi = value; OnPropertyChanged("CostoFestivitaGGLavorativi");
                  OnPropertyChanged("CostoRetribuzioneIndiretta");
            }
        }
        private decimal? percfestivitagglavorativi;
        public decimal? PercFestivitaGGLavorativi
        {
            get { return percfestivitagglavorativi; }
            set { percfestivitagglavorativi = value; OnPropertyChanged("PercFestivitaGGLavorativi");
                  OnPropertyChanged("PercRetribuzioneIndiretta");
            }
        }
        private decimal? costopermessiretribuiti;
        public decimal? CostoPermessiRetribuiti
        {
            get { return costopermessiretribuiti; }
            set { costopermessiretribuiti = value; OnPropertyChanged("CostoPermessiRetribuiti");
                  OnPropertyChanged("CostoRetribuzioneIndiretta");
            }
        }
        private decimal? percpermessiretribuiti;
        public decimal? PercPermessiRetribuiti
        {
            get { return percpermessiretribuiti; }
            set { percpermessiretribuiti = value; OnPropertyChanged("PercPermessiRetribuiti");
                  OnPropertyChanged("PercRetribuzioneIndiretta");
            }
        }
        private decimal? costonumeromensilita;
        public decimal? CostoNumeroMensilita
        {
            get { return costonumeromensilita; }
            set { costonumeromensilita = value; OnPropertyChanged("CostoNumeroMensilita ");
                  OnPropertyChanged("CostoRetribuzioneIndiretta");
            }
        }
        private decimal? percnumeromensilita;
        public decimal? PercNumeroMensilita
        {
            get { return percnumeromensilita; }
            set { percnumeromensilita = value; OnPropertyChanged("PercNumeroMensilita");
                  OnPropertyChanged("PercRetribuzioneIndiretta");
            }
        }
        private decimal? costoretribuzioneindiretta;
        /// <summary>
        /// Hourly indirect pay: the getter starts at 0 and adds the eight Costo items with
        /// AggiungiValore, in the same order as PercRetribuzioneIndiretta adds their Perc partners.
        /// TFR, revaluation and contributions are not among them; CostoTotaleOrario adds those
        /// separately.
        /// </summary>
        public decimal? CostoRetribuzioneIndiretta
        {
            get {
                decimal? temp = 0;
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoFerie);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoExFestivita);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoPermessi);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoMalattiaInfortunioMaternita);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoFestivitaDomenica);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoFestivitaGGLavorativi);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoPermessiRetribuiti);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoNumeroMensilita);
                return temp;
            }
            // The stored field is never read back; assigning only raises this name and the figures
            // built on it.
            set { costoretribuzioneindiretta = value; OnPropertyChanged("CostoRetribuzioneIndiretta");
                  OnPropertyChanged("CostoTotaleOrario");
                OnPropertyChanged("PercCostiInDiretti");
            }
        }
        private decimal? percretribuzioneindiretta;
        /// <summary>
        /// Sums, from 0, the eight Perc items matching the Costo items of
        /// CostoRetribuzioneIndiretta; the field the setter writes is not read by this getter.
        /// </summary>
        public decimal? PercRetribuzioneIndiretta
        {
            get {
                decimal? temp = 0;
                temp = FunzioniNumeriche.AggiungiValore(temp, PercFerie);
                temp = FunzioniNumeriche.AggiungiValore(temp, PercExFestivita);
                temp = FunzioniNumeriche.AggiungiValore(temp, PercPermessi);
                temp = FunzioniNumeriche.AggiungiValore(temp, PercMalattiaInfortunioMaternita);
                temp = FunzioniNumeriche.AggiungiValore(temp, PercFestivitaDomenica);
                temp = FunzioniNumeriche.AggiungiValore(temp, PercFestivitaGGLavorativi);
                temp = FunzioniNumeriche.AggiungiValore(temp, PercPermessiRetribuiti);
                temp = FunzioniNumeriche.AggiungiValore(temp, PercNumeroMensilita);
                return temp;
            }
            set { percretribuzioneindiretta = value; OnPropertyChanged("PercRetribuzioneIndiretta"); }
        }
        #endregion
        #region Costo TFR-Ral/Ap-Contributi
        private decimal? costoquotatfranno;
        /// <summary>
        /// Hourly TFR quota. It is added to CostoTotaleOrario and, together with CostoQuotaRivalAP,
        /// multiplied by the worked hours in TFRAnno.
        /// </summary>
        public decimal? CostoQuotaTFRAnno
        {
            get { return costoquotatfranno; }
            set { costoquotatfranno = value; OnPropertyChanged("CostoQuotaTFRAnno");
                OnPropertyChanged("CostoRetribuzioneIndiretta");
                OnPropertyChanged("CostoTotaleOrario");
                OnPropertyChanged("TFRAnno");
            }
        }
        private decimal? percquotatfranno;
        public decimal? PercQuotaTFRAnno
        {
            get { return percquotatfranno; }
            set { percquotatfranno = value; OnPropertyChanged("PercQuotaTFRAnno");
                  OnPropertyChanged("PercRetribuzioneIndiretta");
            }
        }
        private decimal? costoquotarivalap;
        /// <summary>
        /// Hourly revaluation quota, used exactly like CostoQuotaTFRAnno in CostoTotaleOrario and
        /// TFRAnno.
        /// </summary>
        public decimal? CostoQuotaRivalAP
        {
            get { return costoquotarivalap; }
            set { costoquotarivalap = value; OnPropertyChanged("CostoQuotaRivalAP");
                  OnPropertyChanged("CostoRetribuzioneIndiretta");
                  OnPropertyChanged("CostoTotaleOrario");
                  OnPropertyChanged("TFRAnno");
            }
        }
        private decimal? percquotarivalap;
        public decimal? PercQuotaRivalAP
        {
            get { return percquotarivalap; }
            set { percquotarivalap = value; OnPropertyChanged("PercQuotaRivalAP");
                  OnPropertyChanged("PercRetribuzioneIndiretta");
            }
        }
        private decimal? costocontributi;
        /// <summary>
        /// Hourly contributions, used only in CostoTotaleOrario. The annual total takes its
        /// contributions from ContributiInps, ContributiIrap and ContributiInail instead.
        /// </summary>
        public decimal? CostoContributi
        {
            get { return costocontributi; }
            set { costocontributi = value; OnPropertyChanged("CostoContributi");
                  OnPropertyChanged("CostoRetribuzioneIndiretta");
                  OnPropertyChanged("CostoTotaleOrario");
            }
        }
        private decimal? perccontributi;
        public decimal? PercContributi
        {
            get { return perccontributi; }
            set { perccontributi = value; OnPropertyChanged("PercContributi");
                  OnPropertyChanged("PercRetribuzioneIndiretta");
            }
        }
        #endregion
        private decimal? costototaleorario;
        public decimal? CostoTotaleOrario
        {
            // Hourly total built from 0 with AggiungiValore and left unrounded: pay 10.00,
            // indirect 3.00, TFR 0.80, revaluation 0.10 and contributions 3.50 give 17.40.
            get { decimal? temp = 0;
                temp = FunzioniNumeriche.AggiungiValore(temp, RetribuzioneOraria);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoRetribuzioneIndiretta);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoQuotaTFRAnno);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoQuotaRivalAP);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoContributi);
                return temp;
            }
            set { costototaleorario = value; OnPropertyChanged("CostoTotaleOrario");
                  OnPropertyChanged("PercTotaleOrario");
            }
        }
        private decimal? perctotaleorario;
        public decimal? PercTotaleOrario
        {
            // Hourly total as an unrounded percentage of hourly pay: 17.40 × 100 / 10.00 = 174.
            // With RetribuzioneOraria null, the lifted nullable arithmetic returns null.
            get { return CostoTotaleOrario * 100 / RetribuzioneOraria; }
            set { perctotaleorario = value; OnPropertyChanged("PercTotaleOrario"); }
        }
        private decimal? tfranno;
        public decimal? TFRAnno
        {
            // Annual TFR: the two hourly quotas are summed, multiplied by TotaleOreEffettivoLavoro
            // and rounded to cents, e.g. (0.80 + 0.10) × 1720 = 1548.00.
            get {  decimal? temp=0;
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoQuotaTFRAnno);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoQuotaRivalAP);
                return Math.Round((decimal)temp * (decimal)TotaleOreEffettivoLavoro, 2);
            }
            set { tfranno = value; OnPropertyChanged("TFRAnno");
                  OnPropertyChanged("TotaleCostoAnnuo");
                  OnPropertyChanged("PercCostiTFR");
            }
        }
        private decimal? inpsirapanno;
        public decimal? INPSIRAPAnno
        {
            // Annual IRAP plus INPS contributions, rounded to cents.
            get { decimal? temp = 0;
                temp = FunzioniNumeriche.AggiungiValore(temp, ContributiIrap);
                temp = FunzioniNumeriche.AggiungiValore(temp, ContributiInps);
                return Math.Round((decimal)temp,2); }
            set { inpsirapanno = value;  OnPropertyChanged("INPSIRAPAnno");
                  OnPropertyChanged("TotaleCostoAnnuo");
                  OnPropertyChanged("PercCostiContributiPremi");
            }
        }
        private decimal? totalecostoannuo;
        public decimal? TotaleCostoAnnuo
        {
            // Annual total: RetribuzioneAnnua + TFRAnno + INPSIRAPAnno + ContributiInail, e.g.
            // 30000 + 1548 + 9000 + 450 = 40998.00. It is the divisor of the four PercCosti shares
            // below.
            get { decimal? temp = 0;
                temp = FunzioniNumeriche.AggiungiValore(temp, RetribuzioneAnnua);
                temp = FunzioniNumeriche.AggiungiValore(temp, TFRAnno);
                temp = FunzioniNumeriche.AggiungiValore(temp, INPSIRAPAnno);
                temp = FunzioniNumeriche.AggiungiValore(temp, ContributiInail);
                return Math.Round((decimal)temp, 2); }
            set {
                    totalecostoannuo = value;
                    OnPropertyChanged("TotaleCostoAnnuo");
                OnPropertyChanged("PercCostiDiretti");
            }
        }
        private decimal? perccostidiretti;
        public decimal? PercCostiDiretti
        {
            // Share of the annual total due to direct hourly pay over the worked hours, e.g. 10 ×
            // 1720 × 100 / 40998 = 41.95. It returns 0 instead of dividing when pay or total is
            // null or zero.
            get {
                if ((FunzioniNumeriche.IsNullOrZero(RetribuzioneOraria))
                  ||(FunzioniNumeriche.IsNullOrZero(TotaleCostoAnnuo)))
                    return 0;
                else
                return Math.Round((decimal)RetribuzioneOraria * (decimal)TotaleOreEffettivoLavoro * 100 / (decimal)TotaleCostoAnnuo,2);
            }
            set { perccostidiretti = value; OnPropertyChanged("PercCostiDiretti"); }
        }
        private decimal? perccostiindiretti;
        public decimal? PercCostiInDiretti
        {
            get {
                // Same form as PercCostiDiretti with the hourly indirect sum in place of pay. Only
                // the total is checked, since this numerator is allowed to be zero: 3 × 1720 × 100
                // / 40998 = 12.59.
                if (FunzioniNumeriche.IsNullOrZero(TotaleCostoAnnuo))
                    return 0;
                else
                    return Math.Round((decimal)CostoRetribuzioneIndiretta * (decimal)TotaleOreEffettivoLavoro * 100 / (decimal)TotaleCostoAnnuo, 2);
            }
            set { perccostiindiretti = value; OnPropertyChanged("PercCostiInDiretti"); }
        }
        private decimal? perccostitfr;
        public decimal? PercCostiTFR
        {
            get {
                // TFRAnno as a share of the annual total, 0 when the total is null or zero: 1548 ×
                // 100 / 40998 = 3.78.
                if (FunzioniNumeriche.IsNullOrZero(TotaleCostoAnnuo))
                    return 0;
                else
                    return Math.Round((decimal)TFRAnno * 100 / (decimal)TotaleCostoAnnuo, 2);
            }
            set { perccostitfr = value; OnPropertyChanged("PercCostiTFR"); }
        }
        private decimal? perccosticontributipremi;
        public decimal? PercCostiContributiPremi
        {
            get {
                // INPS, IRAP and INAIL together as a share of the annual total: (9000 + 450) × 100
                // / 40998 = 23.05.
                if (FunzioniNumeriche.IsNullOrZero(TotaleCostoAnnuo))
                    return 0;
                else
                {
                    decimal? somma1 = 0;
                    somma1 = FunzioniNumeriche.AggiungiValore(somma1, INPSIRAPAnno);
                    somma1 = FunzioniNumeriche.AggiungiValore(somma1, ContributiInail);
                    return Math.Round((decimal)somma1 * 100 / (decimal)TotaleCostoAnnuo, 2);
                }
            }
            set { perccosticontributipremi = value; OnPropertyChanged("PercCostiContributiPremi"); }
        }
        private decimal? perccostitotale;
        public decimal? PercCostiTotale
        {
            // Always reports 100, whatever the other shares come to; the setter's stored value is
            // not returned.
            get { return 100; }
            set { perccostitotale = value; OnPropertyChanged("PercCostiTotale"); }
        }
        #region EDILE
        private decimal? costoedileaccessorio;
        /// <summary>
        /// Construction extra per hour. Both this property and CostoEdileMensaTrasporto raise
        /// CostoEdileRetribuzioneDiretta, which adds them to hourly pay.
        /// </summary>
        public decimal? CostoEdileAccessorio
        {
            get { return costoedileaccessorio; }
            set { costoedileaccessorio = value;
                  OnPropertyChanged("CostoEdileAccessorio");
                  OnPropertyChanged("CostoEdileRetribuzioneDiretta");
            }
        }
        private decimal? costoedilemensatrasporto;
        public decimal? CostoEdileMensaTrasporto
        {
            get { return costoedilemensatrasporto; }
            set { costoedilemensatrasporto = value; OnPropertyChanged("CostoEdileMensaTrasporto");
                  OnPropertyChanged("CostoEdileRetribuzioneDiretta");
            }
        }
        private decimal? costoeileretribuzionediretta;
        public decimal? CostoEdileRetribuzioneDiretta
        {
            // First step of the cumulative construction chain: RetribuzioneOraria +
            // CostoEdileAccessorio + CostoEdileMensaTrasporto, rounded, e.g. 10.00 + 0.50 + 1.00 =
            // 11.50.
            get { decimal? temp = 0;
                temp = FunzioniNumeriche.AggiungiValore(temp, RetribuzioneOraria);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileAccessorio);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileMensaTrasporto);
                return Math.Round((decimal)temp, 2);
            }
            set { costoeileretribuzionediretta = value; OnPropertyChanged("CostoEdileRetribuzioneDiretta");
                  OnPropertyChanged("CostoEdileRetribuzioneInDiretta");
            }
        }
        private decimal? costoedilealtrefestivita;
        public decimal? CostoEdileAltreFestivita
        {
            // Fixed 6.98 percent of hourly pay, or 0 when pay is null or zero: 10.00 × 6.98 / 100
            // = 0.698, rounded to 0.70.
            get {
                if (FunzioniNumeriche.IsNullOrZero(RetribuzioneOraria))
                    return 0;
                else
                return Math.Round((decimal)RetribuzioneOraria * 6.98M / 100, 2);
            }
            set { costoedilealtrefestivita = value; OnPropertyChanged("CostoEdileAltreFestivita"); }
        }
        /// <summary>
        /// Plain input with no change notification, added into CostoEdileRetribuzioneInDiretta.
        /// </summary>
        public decimal? CostoEdileDL8290 { get; set; }
        private decimal? costoeileretribuzioneindiretta;
        public decimal? CostoEdileRetribuzioneInDiretta
        {
            // Second step: adds CostoEdileAltreFestivita and CostoEdileDL8290 to the direct
            // figure, so it already includes hourly pay, e.g. 11.50 + 0.70 + 0 = 12.20.
            get { decimal? temp = 0;
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileRetribuzioneDiretta);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileAltreFestivita);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileDL8290);
                return Math.Round((decimal)temp, 2);
            }
            set { costoeileretribuzioneindiretta = value; OnPropertyChanged("CostoEdileRetribuzioneInDiretta");
                  OnPropertyChanged("CostoEdilePercInDiretta");
                  OnPropertyChanged("CostoEdileAltriEmolumenti");
            }
        }
        private decimal? costoedilepercindiretta;
        public decimal? CostoEdilePercInDiretta
        {
            // Markup of the cumulative figure over hourly pay, or 0 when pay is null or zero:
            // (12.20 − 10.00) × 100 / 10.00 = 22.00.
            get {
                if (FunzioniNumeriche.IsNullOrZero(RetribuzioneOraria))
                    return 0;
                else
                return Math.Round(((decimal)CostoEdileRetribuzioneInDiretta - (decimal)RetribuzioneOraria) * 100 / (decimal)RetribuzioneOraria,2);
            }
            set { costoedilepercindiretta = value; OnPropertyChanged("CostoEdileRetribuzioneInDiretta"); }
        }
        /// <summary>
        /// Plain inputs added into CostoEdileAltriEmolumenti. They raise nothing, so the views of
        /// their dependents refresh only when some other setter raises those names.
        /// </summary>
        public decimal? CostoEdileTFR { get; set; }
        public decimal? CostoEdileMalattia { get; set; }
        private decimal? costoedilealtriemolumenti;
        public decimal? CostoEdileAltriEmolumenti
        {
            // Third step: the indirect figure plus CostoEdileTFR and CostoEdileMalattia, rounded
            // to cents.
            get { decimal? temp = 0;
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileRetribuzioneInDiretta);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileTFR);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileMalattia);
                return Math.Round((decimal)temp, 2);
            }
            set { costoedilealtriemolumenti = value; OnPropertyChanged("CostoEdileAltriEmolumenti");
                OnPropertyChanged("CostoEdilePercAltriEmolumenti");
                OnPropertyChanged("CostoEdileAltriOneri");}
        }
        private decimal? costoedilepercaltriemolumenti;
        public decimal? CostoEdilePercAltriEmolumenti
        {
            // Markup of the third step over hourly pay, computed like CostoEdilePercInDiretta and
            // 0 when pay is null or zero.
            get {
                if (FunzioniNumeriche.IsNullOrZero(RetribuzioneOraria))
                    return 0;
                else
                    return Math.Round(((decimal)CostoEdileAltriEmolumenti - (decimal)RetribuzioneOraria) * 100 / (decimal)RetribuzioneOraria, 2);
            }
            set { costoedilepercaltriemolumenti = value; OnPropertyChanged("CostoEdilePercAltriEmolumenti"); }
        }
        /// <summary>
        /// Written by the TassoEdileInail setter from the cumulative indirect figure; as an
        /// auto-property it raises nothing itself.
        /// </summary>
        public decimal? CostoEdileInail { get; set; }
        private decimal? costoedileinps;
        /// <summary>
        /// Construction INPS amount; its setter directly raises the final step and its percentage.
        /// </summary>
        public decimal? CostoEdileInps
        {
            get { return costoedileinps; }
            set { costoedileinps = value; OnPropertyChanged("CostoEdileInps");OnPropertyChanged("CostoEdileAltriOneri");
                OnPropertyChanged("CostoEdilePercAltriOneri");
            }
        }
        /// <summary>
        /// Plain inputs to CostoEdileAltriOneri without change notification of their own.
        /// </summary>
        public decimal? CostoEdileIrap { get; set; }
        public decimal? CostoEdileCassaEdile { get; set; }
        public decimal? CostoEdileTuteScarpe { get; set; }
        private decimal? costoedilealtrioneri;
        public decimal? CostoEdileAltriOneri
        {
            // Last step: the third-step figure plus CostoEdileInail, CostoEdileInps,
            // CostoEdileIrap, CostoEdileCassaEdile and CostoEdileTuteScarpe, rounded, giving the
            // full hourly construction cost.
            get { decimal? temp = 0;
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileAltriEmolumenti);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileInail);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileInps);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileIrap);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileCassaEdile);
                temp = FunzioniNumeriche.AggiungiValore(temp, CostoEdileTuteScarpe);
                return Math.Round((decimal)temp, 2);
            }
            set { costoedilealtrioneri = value; OnPropertyChanged("CostoEdileAltriOneri");OnPropertyChanged("CostoEdilePercAltriOneri"); }
        }
        private decimal? costoedilepercaltrioneri;
        public decimal? CostoEdilePercAltriOneri
        {
            // Markup of the full hourly construction cost over hourly pay, e.g. a final figure of
            // 18.00 on pay of 10.00 gives (18.00 − 10.00) × 100 / 10.00 = 80.00.
            get {
                if (FunzioniNumeriche.IsNullOrZero(RetribuzioneOraria))
                    return 0;
                else
                    return Math.Round(((decimal)CostoEdileAltriOneri - (decimal)RetribuzioneOraria) * 100 / (decimal)RetribuzioneOraria, 2);
            }
            set { costoedilepercaltrioneri = value; OnPropertyChanged("CostoEdilePercAltriOneri"); }
        }
        /// <summary>
        /// Plain input with no change notification.
        /// </summary>
        public decimal? CostoEdileRiduzione34195 { get; set; }
        #endregion

    }
}
