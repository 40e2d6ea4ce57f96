/*
 * Code-behind for the list control that Page1 shows first. It reloads the authorizations whenever
 * it loads and forwards the double-click, the control button and the DL1042020 button to the
 * shared view model.
 */
using Libreria;
using AutorizzazioniCIG.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace AutorizzazioniCIG
{
    public partial class UCAutorizzazioniCIGVisualizza : UserControl
    {
        // VIEWMODEL
        AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model = null;
        
        #region COSTRUTTORI

        public UCAutorizzazioniCIGVisualizza()
        {
            InitializeComponent();
        }
        public UCAutorizzazioniCIGVisualizza(AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        #endregion

        #region EVENTI

        /// <summary>
        /// Loaded fires again whenever the control re-enters the visual tree, so the list is
        /// reloaded each time it is shown, not only once.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaAutorizzazioniCIG();
        }

        #endregion


        private void lvwautorizzazionicig_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.Modifica();
        }

        private void btnControllo_Click(object sender, RoutedEventArgs e)
        {
            model.ControlloCIG();
        }

        private void btnDL1042020_Click(object sender, RoutedEventArgs e)
        {
            model.DL1042020();
        }  
    }
}
