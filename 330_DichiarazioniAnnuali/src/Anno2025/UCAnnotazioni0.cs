/*
 * A second annotations user control whose content comes from its markup. Its code-behind only
 * loads that markup and supplies a list selection handler.
 */
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.Controls;
using GestioneAnagrafica.Dipendenti;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2025
{
    /// <summary>
    /// Logica di interazione per UCAnnotazioni0.xaml
    /// </summary>
    public partial class UCAnnotazioni0 : UserControl
    {
        public UCAnnotazioni0()
        {
            InitializeComponent();
            
        }

        /// <summary>
        /// The body is empty, so a selection change does nothing beyond the list's own behaviour.
        /// </summary>
        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
        }
    }
}
