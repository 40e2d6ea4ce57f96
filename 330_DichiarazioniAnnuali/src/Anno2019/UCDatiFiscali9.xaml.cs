/*
 * Code-behind for a control defined entirely in XAML, adding no behaviour beyond loading that
 * markup.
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
    /// Logica di interazione per UCDatiFiscali9.xaml
    /// </summary>
    public partial class UCDatiFiscali9 : UserControl
    {
        public UCDatiFiscali9()
        {
            // Builds the visual tree declared in the XAML.
            InitializeComponent();
        }
    }
}
