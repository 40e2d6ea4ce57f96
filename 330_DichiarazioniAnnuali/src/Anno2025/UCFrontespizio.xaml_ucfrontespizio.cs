/*
 * Shows the frontispiece form and can be bound in two ways: the model constructor binds it to a
 * given DichiarazioniAnnualiVVM, while the parameterless one leaves binding to the parent.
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
    /// Logica di interazione per UCFrontespizio.xaml
    /// </summary>
    public partial class UCFrontespizio : UserControl {
        DichiarazioniAnnualiVVM model = null;

        /// <summary>
        /// Stores the model and also makes it the DataContext, so the markup's bindings resolve
        /// against it.
        /// </summary>
        public UCFrontespizio(DichiarazioniAnnualiVVM model) {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Leaves the model field null and sets no DataContext, so bindings use the inherited one.
        /// </summary>
        public UCFrontespizio() {
            InitializeComponent();
            return;
		}
	}
}
