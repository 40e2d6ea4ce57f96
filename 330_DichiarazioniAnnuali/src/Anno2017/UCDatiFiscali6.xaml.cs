/*
 * Defines a section control whose constructor only loads its markup. It adds no state, events or
 * logic of its own.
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
    /// Logica di interazione per UCDatiFiscali6.xaml
    /// </summary>
    public partial class UCDatiFiscali6 : UserControl
    {
        public UCDatiFiscali6()
        {
            InitializeComponent();
        }
    }
}
