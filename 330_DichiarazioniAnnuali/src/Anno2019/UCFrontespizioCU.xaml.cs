/*
 * Shows a view bound to a shared view-model when one is passed in; otherwise it relies on whatever
 * DataContext it inherits from its parent.
 */
using Controlli;
using DichiarazioniAnnuali.VVModel;
using GestioneAnagrafica.AnagraficaDipendenti.VM;
using Newtonsoft.Json;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCFrontespizioCU.xaml
    /// </summary>
    public partial class UCFrontespizioCU : UserControl
    {
        private DichiarazioniAnnualiVVM model = null;
        public UCFrontespizioCU(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;

            // Setting DataContext after InitializeComponent lets the XAML bindings resolve against
            // the passed model.
            DataContext = model;
        }

        /// <summary>
        /// Here model stays null and no local DataContext is set.
        /// </summary>
        public UCFrontespizioCU()
        {
            InitializeComponent();
        }
    }
}
