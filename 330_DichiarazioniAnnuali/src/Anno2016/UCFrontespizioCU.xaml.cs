/*
 * Cover-page user control that can be built around a shared DichiarazioniAnnualiVVM, which becomes
 * its DataContext so the markup bindings read and write that model.
 */
using System.Windows;
using System.Windows.Controls;

using DichiarazioniAnnuali.VVModel;
using GestioneAnagrafica.BusinessLogic;
using Main;
namespace DichiarazioniAnnuali.Anno2016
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
            this.DataContext = this.model;
        }

        /// <summary>
        /// This constructor leaves model null and sets no DataContext, so bindings use whatever
        /// DataContext the parent passes down.
        /// </summary>
        public UCFrontespizioCU()
        {
            InitializeComponent();
        }
    }
}
