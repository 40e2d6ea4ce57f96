/*
 * Hosts the LA section as a XAML user control with no logic of its own. It sets no DataContext, so
 * its bindings use whatever its parent element provides.
 */
using Main;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using Controlli;
using LibretioDatabase;
using LibreriaPDF;
using DichiarazioniAnnuali.Exceptions;
using ControlliTelematici;
using DichiarazioniAnnuali.VVModel;
using LibreriaPaghe.Stampe;
using DichiarazioniAnnuali.Model;

namespace DichiarazioniAnnuali.Anno2025
{
    /// <summary>
    /// Logica di interazione per UCQuadroLA.xaml
    /// </summary>
    public partial class UCQuadroLA : UserControl {

        public UCQuadroLA() {
            InitializeComponent();
        }
    }
}
