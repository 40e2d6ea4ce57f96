/*
 * Code-behind for one section control whose constructor only loads its markup. No other state,
 * events or logic are defined here.
 */
using System.Windows;
using System.Windows.Controls;


using Controllo;

using CommonClass.Anagrafica;
using DichiarazioniAnnuali;
using CommonClass.Telematico;

namespace DichiarazioniAnnuali.Anno2017
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali9.xaml
    /// </summary>
    public partial class UCDatiFiscali9 : UserControl
    {
        public UCDatiFiscali9()
        {
            InitializeComponent();
        }
    }
}
