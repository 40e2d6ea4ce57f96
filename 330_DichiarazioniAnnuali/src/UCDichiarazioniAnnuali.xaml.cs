/*
 * Root user control of the page: it shows the view-model passed in from Page1 through data binding
 * and has no logic of its own.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Logica di interazione per UCDichiarazioniAnnuali.xaml
    /// </summary>
    public partial class UCDichiarazioniAnnuali : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        /// <summary>
        /// Leaves model null and DataContext unset, so bindings have nothing to read.
        /// </summary>
        public UCDichiarazioniAnnuali()
        {
            InitializeComponent();
        }
        public UCDichiarazioniAnnuali(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
    }
}
