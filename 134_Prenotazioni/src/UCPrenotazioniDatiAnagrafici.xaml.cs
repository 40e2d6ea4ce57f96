/*
 * Edits the booking contact's personal details through an embedded UCAnagrafica control. That
 * control's DataContext is the current booking's AnagraficaCliente rather than the view model. The
 * constructor fills its combo boxes from the town, address-type, nationality and sex lists. A
 * DataContextChanged handler writes any new anagrafica back into ItemCorrente, so the booking and
 * the control stay on the same object. A save is refused while the surname is empty.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using Prenotazioni.VVModel;
using Prenotazioni.Model;
using Main;
using Controlli;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniDatiAnagrafici.xaml
    /// </summary>
    public partial class UCPrenotazioniDatiAnagrafici : UserControl
    {
        private PrenotazioniVVM model;

        /// <summary>
        /// The personal-details control gets bridator own data context, the current booking contact,
        /// separate from the view model used by the rest of the screen.
        /// </summary>
        public UCPrenotazioniDatiAnagrafici(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
            // This requires model.ItemCorrente to be set when the control is built. The nested
            // control edits the contact object itself, not the view model.
            UCAnagrafica.DataContext = this.model.ItemCorrente.AnagraficaCliente;
            UCAnagrafica.CmbComuniNascita.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita;
            UCAnagrafica.CmbComuniResidenza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
            UCAnagrafica.CmbTipiIndirizzi.ItemsSource = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(8, Libreria.GestioneTabelle.ValoreNullo.arbitrario);
            UCAnagrafica.CmbCittadinanza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetNazioni();
            // The handler is attached after the first DataContext is set, so that first assignment
            // does not run it.
            UCAnagrafica.DataContextChanged += new DependencyPropertyChangedEventHandler(UCAnagrafica_DataContextChanged);

         

            UCAnagrafica.CmbSesso.ItemsSource = this.model.ListaSesso;
            


        }

        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // When the nested control gets a new DataContext, that object becomes the booking's
            // contact, keeping the two aligned.
            model.ItemCorrente.AnagraficaCliente = (GestioneAnagrafica.Model.Anagrafica)UCAnagrafica.DataContext;
        }

        /// <summary>
        /// Once the control loads, the cursor goes to the surname field.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            UCAnagrafica.TxtCognome.Focus();
        }


        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // The surname is the one required field. With it null or empty, a message is shown and
            // AggiornaAnagrafica is not called.
            if(string.IsNullOrEmpty( model.ItemCorrente.AnagraficaCliente.Cognome))
            {
                MessageBox.Show("Inserire almeno il cognome del referente!");
            }
            else
                model.AggiornaAnagrafica();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // A blank contact replaces the current one and is then given to the nested control.
            // That fires DataContextChanged, which writes the same object back.
            model.ItemCorrente.AnagraficaCliente = new GestioneAnagrafica.Model.Anagrafica();
            UCAnagrafica.DataContext = model.ItemCorrente.AnagraficaCliente;
            UCAnagrafica.TxtCognome.Focus();


        }


       






    }
}
