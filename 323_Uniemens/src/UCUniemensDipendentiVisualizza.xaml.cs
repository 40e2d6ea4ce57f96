using Controlli;
using GestioneAnagrafica;
using Microsoft.EntityFrameworkCore;
using System;
using System.Linq;
using System.Windows.Controls;
using System.Windows.Input;
using Uniemens.Model;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Interaction logic for UCUniemensDipendentiVisualizza.xaml
    /// </summary>
    public partial class UCUniemensDipendentiVisualizza : UserControl
    {
        UniemensVVM? model = null;

        public UCUniemensDipendentiVisualizza()
        {
            this.InitializeComponent();
        }

        public UCUniemensDipendentiVisualizza(UniemensVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
            model.DettaglioTempi = $"Tempo det. {model.LUniemensDipendenti.Count(x => x.Qualifica3 == "D").ToString()} Tempo indet. {model.LUniemensDipendenti.Count(x => x.Qualifica3 == "I").ToString()}";
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            this.model.CaricaUniemensdipendenti(false);
            this.model.AltezzaPannello = this.Height;
            this.model.Pannello.Visibility = System.Windows.Visibility.Collapsed;
            // The combo starts disabled. It is enabled only when AziendeEnti has more than one
            // entry, so null, empty or a single entry leave it off.
            cboAziendeEnti.IsEnabled = false;
            if (this.model.AziendaCorrente.AziendeEnti != null)
            {
                if(this.model.AziendaCorrente.AziendeEnti.Count() > 1)
                    cboAziendeEnti.IsEnabled = true;
            }
            this.txtDipendente.Focus();
        }


        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            this.model.VediPageUniemensdip(false);
        }
    }
}
