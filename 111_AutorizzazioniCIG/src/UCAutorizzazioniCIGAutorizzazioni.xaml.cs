/*
 * Binds a control to the view model passed in and adds no behaviour of its own. With the
 * parameterless constructor no model is assigned, so any binding depends on the markup alone.
 */
using System.Windows;
using System.Windows.Controls;

namespace AutorizzazioniCIG
{
    public partial class UCAutorizzazioniCIGAutorizzazioni : UserControl
    {
        // VIEWMODEL
        AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model = null;

        #region COSTRUTTORI

        public UCAutorizzazioniCIGAutorizzazioni()
        {
            InitializeComponent();
        }
        public UCAutorizzazioniCIGAutorizzazioni(AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        #endregion
    }
}
