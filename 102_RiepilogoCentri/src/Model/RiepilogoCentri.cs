/*
 * Holds one department's payroll cost figures for a period as a change-notifying row, which the
 * view model fills from the provider and passes to a report. Every stored value sits in a private
 * field behind a setter that raises a notification for its own name only. TotaleParziale and
 * Totale store nothing. Each one starts from Lordo and chains a fixed set of amounts through
 * FunzioniNumeriche.AggiungiValore, and Totale adds the accrual amounts to TotaleParziale's terms.
 * The paid, used and overtime figures feed neither total.
 */
using Libreria;


namespace RiepilogoCentri.Model
{  
    /// <summary>
    /// One printed row per department. Bridator nullable amounts come from the provider, and Totale and
    /// TotaleParziale are computed from them on every read.
    /// </summary>
    public class RiepilogoCentri:ZENRELORModel
    {

        /// <summary>
        /// Department identifier; the annual print sorts rows by it first, ahead of Mese and
        /// CodiceReparto.
        /// </summary>
        private int idreparto;

        public int IdReparto
        {
            get { return idreparto; }
            set { idreparto = value; OnPropertyChanged("IdReparto"); }
        }
        /// <summary>
        /// Department code, the third sort key in the annual print, so it only orders rows that
        /// share both IdReparto and Mese.
        /// </summary>
        private string codicereparto;

        public string CodiceReparto
        {
            get { return codicereparto; }
            set { codicereparto = value; OnPropertyChanged("CodiceReparto"); }
        }
        private string reparto;

        public string Reparto
        {
            get { return reparto; }
            set { reparto = value; OnPropertyChanged("Reparto"); }
        }
        /// <summary>
        /// Nullable like every amount below, so an empty value stays distinct from zero.
        /// </summary>
        private int? numerodipendenti;

        public int? NumeroDipendenti
        {
            get { return numerodipendenti; }
            set { numerodipendenti= value; OnPropertyChanged("NumeroDipendenti"); }
        }

        /// <summary>
        /// An hour count rather than an amount; it is outside both totals.
        /// </summary>
        private decimal? orelavorate;
        public decimal? OreLavorate
        {
            get { return orelavorate; }
            set { orelavorate = value; OnPropertyChanged("OreLavorate"); }
        }

        /// <summary>
        /// First term of both TotaleParziale and Totale; each sum begins from this value rather
        /// than from zero, so a null here is handled however AggiungiValore handles it.
        /// </summary>
        private decimal? lordo;

        public decimal? Lordo
        {
            get { return lordo; }
            set { lordo= value; OnPropertyChanged("Lordo"); }
        }

        /// <summary>
        /// EntiBilaterali, ContributiFondi, ContributiInps, ContributiInail and QuotaAccantonamento
        /// all enter both totals.
        /// </summary>
        private decimal? entibilaterali;

        public decimal? EntiBilaterali
        {
            get { return entibilaterali; }
            set { entibilaterali= value; OnPropertyChanged("EntiBilaterali"); }
        }
        private decimal? contributifondi;

        public decimal? ContributiFondi
        {
            get { return contributifondi; }
            set { contributifondi= value; OnPropertyChanged("ContributiFondi"); }
        }
        private decimal? contributiinps;

        public decimal? ContributiInps
        {
            get { return contributiinps; }
            set { contributiinps= value; OnPropertyChanged("ContributiInps"); }
        }

        private decimal? contributiinail;

        public decimal? ContributiInail
        {
            get { return contributiinail; }
            set { contributiinail= value; OnPropertyChanged("ContributiInail"); }
        }


        private decimal? quotaaccantonamento;

        public decimal? QuotaAccantonamento
        {
            get { return quotaaccantonamento; }
            set { quotaaccantonamento= value; OnPropertyChanged("QuotaAccantonamento"); }
        }

        /// <summary>
        /// Adds to Lordo the EntiBilaterali, ContributiEnti, ContributiInps, ContributiInail,
        /// ContributiFondi and QuotaAccantonamento amounts but no accruals; these are the same
        /// seven terms Totale starts with, in a different order.
        /// </summary>
        public decimal? TotaleParziale
        {
            get
            {
                // Seeds the running sum with Lordo; each following call folds one more amount into
                // tot.
                decimal? tot = Lordo;
                tot = FunzioniNumeriche.AggiungiValore(tot, EntiBilaterali);
                tot = FunzioniNumeriche.AggiungiValore(tot, ContributiEnti);
                tot = FunzioniNumeriche.AggiungiValore(tot, ContributiInps);
                tot = FunzioniNumeriche.AggiungiValore(tot, ContributiInail);
                tot = FunzioniNumeriche.AggiungiValore(tot, ContributiFondi);
                tot = FunzioniNumeriche.AggiungiValore(tot, QuotaAccantonamento);
                // Raises bridator own change notification each time it is read, because no setter
                // exists to do it.
                OnPropertyChanged("TotaleParziale");
                return tot;
            }
        }

        /// <summary>
        /// Rateo13ma, Rateo14ma, RateoFerie and RateoPermessi are accrual amounts counted only in
        /// Totale.
        /// </summary>
        private decimal? rateo13ma;

        public decimal? Rateo13ma
        {
            get { return rateo13ma; }
            set { rateo13ma= value; OnPropertyChanged("Rateo13ma"); }
        }

        private decimal? rateo14ma;

        public decimal? Rateo14ma
        {
            get { return rateo14ma; }
            set { rateo14ma= value; OnPropertyChanged("Rateo14ma"); }
        }
        private decimal? rateoferie;

        public decimal? RateoFerie
        {
            get { return rateoferie; }
            set { rateoferie= value; OnPropertyChanged("RateoFerie"); }
        }

        private decimal? rateopermessi;

        public decimal? RateoPermessi
        {
            get { return rateopermessi; }
            set { rateopermessi= value; OnPropertyChanged("RateoPermessi"); }
        }

        /// <summary>
        /// ContributiInpsRatei, ContributiInailRatei and QuotaAccantonamentoRatei are likewise
        /// counted only in Totale.
        /// </summary>
        private decimal? contributiinpsratei;

        public decimal? ContributiInpsRatei
        {
            get { return contributiinpsratei; }
            set { contributiinpsratei = value; OnPropertyChanged("ContributiInpsRatei"); }
        }

        private decimal? contributiinailratei;

        public decimal? ContributiInailRatei
        {
            get { return contributiinailratei; }
            set { contributiinailratei = value; OnPropertyChanged("ContributiInailRatei"); }
        }

        private decimal? quotaaccantonamentoratei;

        public decimal? QuotaAccantonamentoRatei
        {
            get { return quotaaccantonamentoratei; }
            set { quotaaccantonamentoratei = value; OnPropertyChanged("QuotaAccantonamentoRatei"); }
        }

        /// <summary>
        /// Declared after TotaleParziale but read by it and by Totale; its setter, like every
        /// other, notifies neither total.
        /// </summary>
        private decimal? contributienti;

        public decimal? ContributiEnti
        {
            get { return contributienti; }
            set { contributienti = value; OnPropertyChanged("ContributiEnti"); }
        }

        /// <summary>
        /// Sums the seven TotaleParziale terms plus the seven accrual fields, fourteen amounts in
        /// all, and raises its own notification on each read just as TotaleParziale does.
        /// </summary>
        public decimal? Totale
        {
            get
            {
                decimal? tot = Lordo;
                tot = FunzioniNumeriche.AggiungiValore(tot, EntiBilaterali);
                tot = FunzioniNumeriche.AggiungiValore(tot, ContributiFondi);
                tot = FunzioniNumeriche.AggiungiValore(tot, ContributiEnti);
                tot = FunzioniNumeriche.AggiungiValore(tot, ContributiInps);
                tot = FunzioniNumeriche.AggiungiValore(tot, ContributiInail);
                tot = FunzioniNumeriche.AggiungiValore(tot, QuotaAccantonamento);
                // The accrual terms start here; they are what Totale adds beyond TotaleParziale.
                tot = FunzioniNumeriche.AggiungiValore(tot, Rateo13ma);
                tot = FunzioniNumeriche.AggiungiValore(tot, Rateo14ma);
                tot = FunzioniNumeriche.AggiungiValore(tot, RateoFerie);
                tot = FunzioniNumeriche.AggiungiValore(tot, RateoPermessi);
                tot = FunzioniNumeriche.AggiungiValore(tot, ContributiInpsRatei);
                tot = FunzioniNumeriche.AggiungiValore(tot, ContributiInailRatei);
                tot = FunzioniNumeriche.AggiungiValore(tot, QuotaAccantonamentoRatei);
                // No setter names Totale, so a change to any of its terms is never announced under
                // this name.
                OnPropertyChanged("Totale");
                return tot;
            }
        }



        /// <summary>
        /// Paid accrual amount; neither this nor any field from here down to OreStraordinario is
        /// part of Totale or TotaleParziale.
        /// </summary>
        private decimal? rateipagati;

        public decimal? RateiPagati
        {
            get { return rateipagati; }
            set { rateipagati = value; OnPropertyChanged("RateiPagati"); }
        }

        private decimal? rateipagatifp;

        public decimal? RateiPagatiFp
        {
            get { return rateipagatifp; }
            set { rateipagatifp = value; OnPropertyChanged("RateiPagatiFp"); }
        }
        private decimal? rateipagatima;

        public decimal? RateiPagatiMa
        {
            get { return rateipagatima; }
            set { rateipagatima = value; OnPropertyChanged("RateiPagatiMa"); }
        }

        private decimal? contributiinpsrateipagati;

        public decimal? ContributiInpsRateiPagati
        {
            get { return contributiinpsrateipagati; }
            set { contributiinpsrateipagati = value; OnPropertyChanged("ContributiInpsRateiPagati"); }
        }

        private decimal? contributiinailrateipagati;

        public decimal? ContributiInailRateiPagati
        {
            get { return contributiinailrateipagati; }
            set { contributiinailrateipagati = value; OnPropertyChanged("ContributiInailRateiPagati"); }
        }
        /// <summary>
        /// FerieGodute and PermessiGoduti sit beside their Valore and contribution fields;
        /// quantities and amounts are separate values with no computed link between them.
        /// </summary>
        private decimal? feriegodute;

        public decimal? FerieGodute
        {
            get { return feriegodute; }
            set { feriegodute= value; OnPropertyChanged("FerieGodute"); }
        }
        private decimal? valoreferiegodute;

        public decimal? ValoreFerieGodute
        {
            get { return valoreferiegodute; }
            set { valoreferiegodute= value; OnPropertyChanged("ValoreFerieGodute"); }
        }
        private decimal? contributiinpsferiegodute;

        public decimal? ContributiInpsFerieGodute
        {
            get { return contributiinpsferiegodute; }
            set { contributiinpsferiegodute= value; OnPropertyChanged("ContributiInpsFerieGodute"); }
        }
        private decimal? contributiinailferiegodute;

        public decimal? ContributiInailFerieGodute
        {
            get { return contributiinailferiegodute; }
            set { contributiinailferiegodute= value; OnPropertyChanged("ContributiInailFerieGodute"); }
        }
        private decimal? permessigoduti;

        public decimal? PermessiGoduti
        {
            get { return permessigoduti; }
            set { permessigoduti= value; OnPropertyChanged("PermessiGoduti"); }
        }
        private decimal? valorepermessigoduti;

        public decimal? ValorePermessiGoduti
        {
            get { return valorepermessigoduti; }
            set { valorepermessigoduti= value; OnPropertyChanged("ValorePermessiGoduti"); }
        }
        private decimal? contributiinpspermessigoduti;

        public decimal? ContributiInpsPermessiGoduti
        {
            get { return contributiinpspermessigoduti; }
            set { contributiinpspermessigoduti= value; OnPropertyChanged("ContributiInpsPermessiGoduti"); }
        }

        private decimal? contributiinailpermessigoduti;

        public decimal? ContributiInailPermessiGoduti
        {
            get { return contributiinailpermessigoduti; }
            set { contributiinailpermessigoduti= value; OnPropertyChanged("ContributiInailPermessiGoduti"); }
        }
        private decimal? quotaaccantonamentorateipagati;
        public decimal? QuotaAccantonamentoRateiPagati
        {
            get { return quotaaccantonamentorateipagati; }
            set { quotaaccantonamentorateipagati = value; OnPropertyChanged("QuotaAccantonamentoRateiPagati"); }
        }

        /// <summary>
        /// Month of the row, not nullable; the annual print gathers rows for months 1 to 12 and
        /// sorts them by this value within each department.
        /// </summary>
        private int mese;

        public int Mese
        {
            get { return mese; }
            set { mese = value; OnPropertyChanged("Mese"); }
        }
        /// <summary>
        /// Overtime hours, part of neither total.
        /// </summary>
        private decimal? orestraordinario;
        public decimal? OreStraordinario
        {
            get { return orestraordinario; }
            set { orestraordinario = value; OnPropertyChanged("OreStraordinario"); }
        }
    }
}
