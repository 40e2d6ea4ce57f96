/*
 * Lets the user create or edit a family member of the current employee, working directly on the
 * shared view model's FamiliareCorrente. When no family member is being edited, the constructor
 * starts a new one with empty personal data, the current employee as declarant and a default
 * relationship. Leaving the tax code box fills the personal data from the registry, or from the
 * code itself when it is valid but not registered. Confirming stores the chosen relationship and
 * closes the window. Cancelling clears FamiliareCorrente before closing.
 */
using System.Linq;
using System.Windows;
using Libreria.GestioneTabelle;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;


namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WPFNuovaAnagraficaFamiliare.xaml
    /// </summary>
    public partial class WPFNuovaAnagraficaFamiliare : Window
    {
        /// <summary>
        /// Shared view model, also used as DataContext, so every change made here is made on the
        /// object the caller passed in.
        /// </summary>
        private RapportiLavoroVVM model;
        public WPFNuovaAnagraficaFamiliare(RapportiLavoroVVM model)
        {
            InitializeComponent();
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
            this.model=model;
            this.DataContext = model;
            // Only a missing family member gets defaults; an existing one keeps its data and
            // relationship for editing.
            if (model.FamiliareCorrente == null)
            {
                model.FamiliareCorrente = new();
                model.FamiliareCorrente.DatiAnagrafici= new();
                model.FamiliareCorrente.Dichiarante = model.DipendenteCorrente;
                // The default is "C" when the employee's StatoCivile is "C" and no member of the
                // household already has relationship "C"; otherwise it is "F". For example, a
                // married employee whose household already lists a "C" member gets "F".
                if((model.DipendenteCorrente.DatiAnagrafici.StatoCivile=="C") && 
                    (model.NucleoFamiliareCorrente.Count==0 || 
                    model.NucleoFamiliareCorrente.FirstOrDefault(x => x.Relazione.Codice == "C") == null))
                    model.FamiliareCorrente.Relazione = model.ListaRelazioniParentela.FirstOrDefault(x => x.Codice == "C");
                else
                    model.FamiliareCorrente.Relazione = model.ListaRelazioniParentela.FirstOrDefault(x => x.Codice == "F");
            }
            
            // The handler is attached here rather than in markup, and focus goes to the tax code
            // so it is the first thing entered.
            txtcodicefiscale.LostFocus += txtcodicefiscale_LostFocus;
            txtcodicefiscale.Focus();
            
        }

        private void txtcodicefiscale_LostFocus(object sender, System.Windows.RoutedEventArgs e)
        {
            if (txtcodicefiscale.IsNullOrEmpty()) return;
            string cf=txtcodicefiscale.Text.ToString();
            // Registry lookup by tax code; null means no record exists for it.
            var anagrafica=GestioneAnagrafica.DataAccess.RicercaAnagraficaProvider.GetAnagrafica(cf);
            if (anagrafica==null)
            {
                // An invalid code returns focus to the box but is still stored, creating the
                // personal data object if needed, so the typed value is kept.
                if (!GestioneAnagrafica.Varie.CodiceFiscale.ControlloValidita(cf))
                {
                    txtcodicefiscale.Focus();
                    if (model.FamiliareCorrente.DatiAnagrafici== null) model.FamiliareCorrente.DatiAnagrafici= new();
                    model.FamiliareCorrente.DatiAnagrafici.CodiceFiscale=cf;
                    return;
                }
                else                
                {
                    // A valid code that is not registered resets the personal data only for an
                    // unsaved member (Id 0); for a saved one only the code and the fields
                    // RicavaValori fills are overwritten.
                    if (model.FamiliareCorrente.Id == 0) model.FamiliareCorrente.DatiAnagrafici = new();
                    model.FamiliareCorrente.DatiAnagrafici.CodiceFiscale=cf;
                    GestioneAnagrafica.Varie.CodiceFiscale.RicavaValori(cf, model.FamiliareCorrente.DatiAnagrafici);
                }
            }
            else
            {
                // A registry record replaces the whole personal data object.
                model.FamiliareCorrente.DatiAnagrafici = anagrafica;
                // A registry record lacking birth date or place is completed from bridator own tax
                // code.
                if (model.FamiliareCorrente.DatiAnagrafici.DataNascita == null || string.IsNullOrEmpty(model.FamiliareCorrente.DatiAnagrafici.LuogoNascita))
                    GestioneAnagrafica.Varie.CodiceFiscale.RicavaValori(model.FamiliareCorrente.DatiAnagrafici.CodiceFiscale, model.FamiliareCorrente.DatiAnagrafici);
                
            }
        }

        /// <summary>
        /// Confirm: a relationship is required, and it is then taken from ListaRelazioniParentela
        /// by the combo's selected code.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (string.IsNullOrEmpty(cmbrelazione.Text))
            {
                MessageBox.Show("Inserire il grado di parentela", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            model.FamiliareCorrente.Relazione = model.ListaRelazioniParentela.First(x => x.Codice == cmbrelazione.SelectedValue.ToString());
            this.Close();
        }

        /// <summary>
        /// Cancel: clears FamiliareCorrente, dropping both a new member and the reference to one
        /// being edited.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.FamiliareCorrente = null;
            this.Close();
        }

        /// <summary>
        /// Fills the birthplace description from the municipality code; an empty code leaves the
        /// old description in place.
        /// </summary>
        private void SelezionaComune(object sender, RoutedEventArgs e)
        {
            if (string.IsNullOrEmpty(model.FamiliareCorrente.DatiAnagrafici.LuogoNascita)) return;
            model.FamiliareCorrente.DatiAnagrafici.DescrizioneLuogoNascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetDescrizioneComune(model.FamiliareCorrente.DatiAnagrafici.LuogoNascita);
        }

        /// <summary>
        /// Does nothing without personal data; otherwise the code returned by the municipality
        /// search dialog becomes the birthplace.
        /// </summary>
        private void btnComuneNascita_Click(object sender, RoutedEventArgs e)
        {
            if (model.FamiliareCorrente.DatiAnagrafici == null) return;
            var wRicercaComune = new GestioneAnagrafica.WPFRicercaComune();
            model.FamiliareCorrente.DatiAnagrafici.LuogoNascita = wRicercaComune.ShowDialog();
        }

        /// <summary>
        /// The record chosen in the registry search dialog replaces the personal data as a whole.
        /// </summary>
        private void button1_Click(object sender, RoutedEventArgs e)
        {
            GestioneAnagrafica.WPFRicercaAnagrafica w = new();
            model.FamiliareCorrente.DatiAnagrafici= w.ShowDialog();
        }
    }
}
