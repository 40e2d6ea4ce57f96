using Main;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Microsoft.Win32;
using LibretioDatabase;
using LibreriaPaghe.Stampe.Anno2025;
using DichiarazioniAnnuali.VVModel;
using LibreriaPaghe.Stampe;
using DichiarazioniAnnuali.Exceptions;
using ControlliTelematici;
using DichiarazioniAnnuali.Abstracts;
using DichiarazioniAnnuali.Anno2025;
using static LibreriaPaghe.Stampe.Anno2025.TabelleStampa2025;
using Newtonsoft.Json;


namespace DichiarazioniAnnuali.Anno2025 {
    /// <summary>
    /// Interaction logic for UCDatiTFR0.xaml
    /// </summary>
    public partial class UCDatiTFR0 : UserControl {
        /// <summary>
        /// Builds only the XAML tree; the control sets no DataContext of bridator own and takes it from
        /// bridator parent.
        /// </summary>
        public UCDatiTFR0() {
            InitializeComponent();
        }
    }
}
