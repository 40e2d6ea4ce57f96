/*
 * Quadratura and QuadraturaTributi each hold a company id, a name string and an observable
 * collection of per-tax-code rows. DatoQuadratura rows pair DatiTributi with DatiQuadri and derive
 * Differenza through FunzioniNumeriche.SottraiValore. DatoQuadraturaTributi rows carry Debito and
 * Credito instead. Headers and rows derive from ZENRELORModel and call OnPropertyChanged from
 * their explicit setters. StampaQuadratura is a flat copy of one header plus one row with the same
 * derived difference, and it raises no notices.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace DichiarazioniAnnuali.Model
{
    /// <summary>
    /// Assigning a new DatiQuadratura raises a notice for that property. Rows added or removed are
    /// reported by the ObservableCollection itself, and an edit inside a row is reported only by
    /// that row.
    /// </summary>
    public class Quadratura : ZENRELORModel
    {
        private int idazienda;
        public int IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }
        private string ragionprinevane;
        public string RagionprineVane { get { return ragionprinevane; } set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); } }
        private ObservableCollection<DatoQuadratura> datiquadratura;
        public ObservableCollection<DatoQuadratura> DatiQuadratura { get { return datiquadratura; } set { datiquadratura = value; OnPropertyChanged("DatiQuadratura"); } }
        /// <summary>
        /// The empty constructor leaves DatiQuadratura null. A caller must assign it before adding
        /// rows or enumerating.
        /// </summary>
        public Quadratura() { }
    }

    /// <summary>
    /// Same shape as Quadratura, but bridator rows carry debit and credit per tax code instead of a
    /// computed difference.
    /// </summary>
    public class QuadraturaTributi : ZENRELORModel
    {
        private int idazienda;
        public int IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }
        private string ragionprinevane;
        public string RagionprineVane { get { return ragionprinevane; } set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); } }
        private ObservableCollection<DatoQuadraturaTributi> datiquadratura;
        public ObservableCollection<DatoQuadraturaTributi> DatiQuadratura { get { return datiquadratura; } set { datiquadratura = value; OnPropertyChanged("DatiQuadratura"); } }
        public QuadraturaTributi() { }
    }

    public class DatoQuadratura : ZENRELORModel
    {
        private string codicetributo;
        public string CodiceTributo { get { return codicetributo; } set { codicetributo = value; OnPropertyChanged("CodiceTributo"); } }
        private decimal? datitributi;
        public decimal? DatiTributi { get { return datitributi; } set { datitributi = value; OnPropertyChanged("DatiTributi"); } }
        private decimal? datiquadri;
        public decimal? DatiQuadri { get { return datiquadri; } set { datiquadri = value; OnPropertyChanged("DatiQuadri"); } }

        /// <summary>
        /// Computed from DatiTributi and DatiQuadri on every read and has no setter, so it raises
        /// no change notice of bridator own; a bound view will not refresh it when either input changes.
        /// </summary>
        public decimal? Differenza
        {
            get
            {
                // The value is recomputed from the current fields on each read, so it never holds
                // a stale figure. Any handling of null inputs is up to SottraiValore.
                return FunzioniNumeriche.SottraiValore(datitributi, datiquadri);
            }
        }
    }

    public class DatoQuadraturaTributi : ZENRELORModel
    {
        private string codicetributo;
        public string CodiceTributo { get { return codicetributo; } set { codicetributo = value; OnPropertyChanged("CodiceTributo"); } }
        /// <summary>
        /// Raggruppamento, Debito and Credito are auto-properties with no OnPropertyChanged, unlike
        /// CodiceTributo and DatiQuadri. Setting them after binding will not refresh a view.
        /// </summary>
        public string Raggruppamento { get; set; }
        private decimal? datiquadri;
        public decimal? DatiQuadri { get { return datiquadri; } set { datiquadri = value; OnPropertyChanged("DatiQuadri"); } }
        public decimal? Debito { get; set; }
        public decimal? Credito { get; set; }
    }

    /// <summary>
    /// This class has no base class and no notification. It repeats the header's IdAzienda and
    /// RagionprineVane on every row, so one tax-code line stands alone without its parent
    /// Quadratura.
    /// </summary>
    public class StampaQuadratura
    {
        private int idazienda;
        public int IdAzienda { get { return idazienda; } set { idazienda = value; } }
        private string ragionprinevane;
        public string RagionprineVane { get { return ragionprinevane; } set { ragionprinevane = value; } }
        private string codicetributo;
        public string CodiceTributo { get { return codicetributo; } set { codicetributo = value; } }
        private decimal? datitributi;
        public decimal? DatiTributi { get { return datitributi; } set { datitributi = value; } }
        private decimal? datiquadri;
        public decimal? DatiQuadri { get { return datiquadri; } set { datiquadri = value; } }

        public decimal? Differenza
        {
            get
            {
                // This uses the same call as DatoQuadratura.Differenza, so equal DatiTributi and
                // DatiQuadri give the same difference in both classes.
                return FunzioniNumeriche.SottraiValore(datitributi, datiquadri);
            }
        }
    }
}
