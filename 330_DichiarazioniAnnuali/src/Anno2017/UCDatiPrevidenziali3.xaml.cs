/*
 * Defines a section control whose constructor loads its markup. It adds no state, events or logic
 * of its own beyond that call.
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
    /// Logica di interazione per UCDatiPrevidenziali3.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali3 : UserControl
    {
        public UCDatiPrevidenziali3()
        {
            InitializeComponent();
        }
    }
}
