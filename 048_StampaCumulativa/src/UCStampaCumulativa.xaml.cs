/*
 * The control binds to the shared view model and hands its UI events to it. On load it asks the
 * model to load the registry selections and the restore data, and renames the print button to
 * "Riprendi" when a restore code is present. A combo box change reloads the companies. Two master
 * check boxes copy their value onto groups of monthly or annual flags.
 */
using StampaCumulativa.VVModel;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using System.Windows.Controls.Primitives;
using System.Windows.Interop;
using Libreria;
using System.Windows.Markup;

namespace StampaCumulativa
{
    /// <summary>
    /// Interaction logic for UCStampaCumulativa.xaml
    /// </summary>
    public partial class UCStampaCumulativa : UserControl
    {
        private StampaCumulativaVVM model = null;
        /// <summary>
        /// This constructor leaves model null, and every handler below dereferences it, so only the
        /// constructor that takes a model gives a working control.
        /// </summary>
        public UCStampaCumulativa()
        {
            InitializeComponent();
        }

        public UCStampaCumulativa(StampaCumulativaVVM model)
        {
            InitializeComponent();

            this.model = model;
            // XAML bindings resolve against the model through the DataContext.
            this.DataContext = model;
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaAziende();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaSelezioniAnagrafiche();
            model.CaricaRipristino();
            // This check runs after both loads, so it sees the state they leave.
            if (model.StampaCumulativaCorrente.CodiceRipristino != null)
            {
                btnStampa.Content = "Riprendi";
            }
        }

        private void cbMensili_Click(object sender, RoutedEventArgs e)
        {
            // The three monthly report flags all end up equal to the master monthly flag.
            if ((bool)model.StampaCumulativaCorrente.swMensiliTutte)
            {
                model.StampaCumulativaCorrente.swProspettiContabili = true;
                model.StampaCumulativaCorrente.swDeleghe = true;
                model.StampaCumulativaCorrente.swListaNetti = true;
            }
            else
            {
                model.StampaCumulativaCorrente.swProspettiContabili = false;
                model.StampaCumulativaCorrente.swDeleghe = false;
                model.StampaCumulativaCorrente.swListaNetti = false;
            }
        }

        private void cbAnnuali_Click(object sender, RoutedEventArgs e)
        {
            // The five annual report flags all take the master annual flag's value.
            if ((bool)model.StampaCumulativaCorrente.swAnnualiTutte)
            {
                model.StampaCumulativaCorrente.swRiepilogoTFR = true;
                model.StampaCumulativaCorrente.swComunicazioniINAIL = true;
                model.StampaCumulativaCorrente.swIrap = true;
                model.StampaCumulativaCorrente.swStudiSettore = true;
                model.StampaCumulativaCorrente.swMaxiDeduzione = true;
            }
            else
            {
                model.StampaCumulativaCorrente.swRiepilogoTFR = false;
                model.StampaCumulativaCorrente.swComunicazioniINAIL = false;
                model.StampaCumulativaCorrente.swIrap = false;
                model.StampaCumulativaCorrente.swStudiSettore = false;
                model.StampaCumulativaCorrente.swMaxiDeduzione = false;
            }
        }
    }
}
