using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Animation;
using Planning.ControlliPlanning;
using Planning.DataAccess;
using Planning.VVModel;
using Libreria;
using LibreriaHotel;

namespace Planning
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        public PlanningVVM model { get; set; }

        /// <summary>
        /// Builds the provider and model, hosts UCPlanning, then fills the model. The current
        /// property must be settled before the groupings are loaded for bridator Id.
        /// </summary>
        public Page1()
        {
            InitializeComponent();

            PlanningProvider _provider = new PlanningProvider();
            model = new PlanningVVM(_provider);

            UCPlanning uc = new UCPlanning(model);
            uc.KeyDown += new KeyEventHandler(uc_KeyDown);
            zenrelorGrid1.Children.Add(uc);

            model.GiorniPlanning = (int)_provider.getgiorniplanning();
            // Display is enabled when swVisualizzaPlanning is null or false; only an explicit true
            // disables it.
            model.AbilitaVisualizza = VarieHotel.GetObviTix().swVisualizzaPlanning == null || VarieHotel.GetObviTix().swVisualizzaPlanning == false ? true : false;
            model.DataInizio = _provider.DatiGeneraliHotel().DataLavoro;
            // Se la licenza d'uso è questo valore il planning inizia dalla settimana precedente alla data di lavoro.
            if (InfoGlobali.LicenzaUso == "1062") model.DataInizio = model.DataInizio.AddDays(-7);

            model.ListaCamere = _provider.GetCamere();
            model.ListaCaratteristiche = _provider.GetCaratteristiche();
            model.ListaTipologie = _provider.GetTipologie();

            model.ListaStrutture = _provider.GetStrutture();
            // The default is the property with the lowest Id. First throws if GetStrutture returns
            // an empty list.
            model.StrutturaCorrente = model.ListaStrutture.OrderBy(x => x.Id).First();
            // The current property from InfoGlobali wins only when it is non-zero and present in
            // the list.
            if (!FunzioniNumeriche.IsNullOrZero(InfoGlobali.IdStrutturaRicettivaCorrente) && model.ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null)
                model.StrutturaCorrente = model.ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);
            // Se la licenza d'uso è questo valore il planning visualizza tutte le strutture ricettive.
            if (InfoGlobali.LicenzaUso == "1062") model.StrutturaCorrente = model.ListaStrutture.First(x => x.Id == 0);

            // Uses the final StrutturaCorrente, including the Id 0 entry chosen for licence 1062,
            // which must exist or First throws.
            model.ListaRaggruppamenti = _provider.GetRaggruppamenti(model.StrutturaCorrente.Id);

            uc.IsKeyboardFocusWithinChanged += new DependencyPropertyChangedEventHandler(Uc_IsKeyboardFocusWithinChanged);
            this.IsKeyboardFocusWithinChanged += new DependencyPropertyChangedEventHandler(Page1_IsKeyboardFocusWithinChanged);
        }

        private void Page1_IsKeyboardFocusWithinChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Restarts the timer only when focus enters the page from outside, not when it leaves.
            if ((bool)e.OldValue == false)
                model.RiavviaTimer();
        }

        private void Uc_IsKeyboardFocusWithinChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Restarts on both gaining and losing focus inside the planning control.
            model.RiavviaTimer();
        }

        private void uc_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Escape)
                model.AnnullaOperazione();
        }

        /// <summary>Called to refresh the whole schedule</summary>
        public void Refresh()
        {
            model.VisualizzaPlanning();
        }

        public void DisegnaPrenotazione(int idprenotazione)
        {
            model.DisegnaPrenotazione(idprenotazione);
        }
    }
}
