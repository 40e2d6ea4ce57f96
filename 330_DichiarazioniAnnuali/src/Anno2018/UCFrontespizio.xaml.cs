/*
 * Loads its XAML and, when given a view-model, stores it and binds it as the data context; without
 * one, bindings use the inherited data context.
 */
using System.Windows;
using DichiarazioniAnnuali.VVModel;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
{
    /// <summary>
    /// Interaction logic for UCFrontespizio.xaml
    /// </summary>
    public partial class UCFrontespizio : UserControl
    {
        #region Dati
        /// <summary>
        /// Stays null when the parameterless constructor is used.
        /// </summary>
        DichiarazioniAnnualiVVM model = null;

        #endregion

        #region inizializzazione
        public UCFrontespizio(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Setting the data context locally makes this view-model the binding source for this
            // control and its children.
            DataContext = model;
        }
        /// <summary>
        /// Leaves model null and sets no local data context, so WPF inheritance supplies it.
        /// </summary>
        public UCFrontespizio()
        {
            InitializeComponent();
        }
        #endregion
    }
}
