/*
 * Code-behind for the request control. Its two handlers tick or untick every employee row in the
 * view model's DipendentiCig collection at once.
 */
using AutorizzazioniCIG.Model;
using System.Windows;
using System.Windows.Controls;

namespace AutorizzazioniCIG
{
    public partial class UCAutorizzazioniCIGRichiesta : UserControl
    {
        // VIEWMODEL
        AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model = null;

        #region COSTRUTTORI

        public UCAutorizzazioniCIGRichiesta()
        {
            InitializeComponent();
        }
        public UCAutorizzazioniCIGRichiesta(AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        
        #endregion

        /// <summary>
        /// Sets Selezionato to true on each item, casting each one to RichiestaCig. A null
        /// collection does nothing, and an empty one changes nothing.
        /// </summary>
        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.DipendentiCig != null)
            {
                foreach (RichiestaCig item in model.DipendentiCig)
                    item.Selezionato = true;
            }
        }
        /// <summary>
        /// Mirror of SelezionaTutto that clears the flag on every row instead of setting it.
        /// </summary>
        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.DipendentiCig != null)
            {
                foreach (RichiestaCig item in model.DipendentiCig)
                    item.Selezionato = false;
            }
        }
    }
}
