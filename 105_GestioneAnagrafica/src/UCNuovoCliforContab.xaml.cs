/*
 * Initializes its XAML and has no other logic. cmbSettoreAttivita, cmbCondizionePagamento and
 * cmbBlackList are published as read-only properties under lower-case names, so hosting code can
 * fill and read them.
 */
using Controlli;
using GestioneAnagrafica.Model;
using System.Windows;
using System.Windows.Controls;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per UCNuovoCliforContab.xaml
    /// </summary>
    public partial class UCNuovoCliforContab : UserControl
    {
        public Controlli.ComboBox cmbsettoreattivita => cmbSettoreAttivita;
        public Controlli.ComboBox cmbcondizionepagamento => cmbCondizionePagamento;
        public Controlli.ComboBox cmbblacklist => cmbBlackList;

        public UCNuovoCliforContab()
        {
            InitializeComponent();

        }

    }
}
