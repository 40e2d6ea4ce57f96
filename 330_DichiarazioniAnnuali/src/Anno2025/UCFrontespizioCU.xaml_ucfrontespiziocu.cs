/*
 * Shows the CU frontispiece form, with one constructor that binds it to a DichiarazioniAnnualiVVM
 * and one that sets nothing and relies on its parent.
 */
using Main;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using LibretioDatabase;
using Controlli;
using LibreriaPDF;
using DichiarazioniAnnuali.Exceptions;
using ControlliTelematici;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2025 {
    /// <summary>
    /// Logica di interazione per UCFrontespizioCU.xaml
    /// </summary>
    public partial class UCFrontespizioCU : UserControl {
        DichiarazioniAnnualiVVM model = null;

        /// <summary>
        /// Keeps the model in a field and sets it as DataContext, so every binding in the markup
        /// reads from this model.
        /// </summary>
        public UCFrontespizioCU(DichiarazioniAnnualiVVM model) {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        /// <summary>
        /// Sets no DataContext, so the form binds to whatever its parent element supplies.
        /// </summary>
        public UCFrontespizioCU() {
            InitializeComponent();
            return;
        }
    }
}
