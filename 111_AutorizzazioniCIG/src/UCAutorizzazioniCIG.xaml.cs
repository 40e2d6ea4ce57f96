/*
 * Code-behind for a control bound to the shared view model. Each time the control loads, it
 * empties the model's event buffer and then asks the model to load the events again, so entries
 * from an earlier load are not kept.
 */
using System.Windows;
using System.Windows.Controls;

namespace AutorizzazioniCIG
{
    public partial class UCAutorizzazioniCIG : UserControl
    {
        // VIEWMODEL
        AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model = null;

        #region COSTRUTTORI

        public UCAutorizzazioniCIG()
        {
            InitializeComponent();
        }
        public UCAutorizzazioniCIG(AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        #endregion

        #region EVENTI

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            //svuota lista eventi
            if(model.LAppoggioEventi != null) model.LAppoggioEventi.Clear();

            //carica eventi
            model.VisualizzaEventi();
        }

        #endregion
    }
}
