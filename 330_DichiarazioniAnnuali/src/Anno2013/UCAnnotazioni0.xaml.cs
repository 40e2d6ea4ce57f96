/*
 * Only loads its markup. The selection-changed handler has an empty body, so list selection runs
 * no code-behind logic here.
 */
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Controlli;

namespace DichiarazioniAnnuali.Anno2013
{
    public partial class UCAnnotazioni0 : UserControl
    {
        public UCAnnotazioni0()
        {
            InitializeComponent();
        }

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
        }
    }
}
