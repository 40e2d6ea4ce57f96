/*
 * Loads its XAML and, when given a view-model, stores it and binds it as the data context; without
 * one, bindings use the inherited data context.
 */
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2018
{
    /// <summary>
    /// Interaction logic for UCFrontespizioCU.xaml
    /// </summary>
    public partial class UCFrontespizioCU : UserControl
    {
        #region Dati
        /// <summary>
        /// Stays null when the parameterless constructor is used.
        /// </summary>
        DichiarazioniAnnualiVVM model = null;

        #endregion

        #region inizializzazione
        public UCFrontespizioCU(DichiarazioniAnnualiVVM model)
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
        public UCFrontespizioCU()
        {
            InitializeComponent();
        }
        #endregion
    }
}
