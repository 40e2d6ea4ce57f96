/*
 * Defines a section control whose constructor only loads its markup. No fields, properties or
 * handlers are declared here beyond that call.
 */
using System.Windows;
using System.Windows.Controls;


using Controllo;

using CommonClass.Anagrafica;


using CommonClass.Telematico;

namespace DichiarazioniAnnuali.Anno2017
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali1.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali1 : UserControl
    {
        public UCDatiPrevidenziali1()
        {
            InitializeComponent();
        }
    }
}
