/*
 * Binds a control to the view model passed in and has no handlers. With the parameterless
 * constructor the model field stays unset and the data context is not assigned here.
 */
using System.Windows;
using System.Windows.Controls;

namespace AutorizzazioniCIG
{
    public partial class UCAutorizzazioniCIGNuovoEvento : UserControl
    {
        // VIEWMODEL
        AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model = null;

        #region COSTRUTTORI

        public UCAutorizzazioniCIGNuovoEvento()
        {
            InitializeComponent();
        }
        public UCAutorizzazioniCIGNuovoEvento(AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        #endregion
    }
}
