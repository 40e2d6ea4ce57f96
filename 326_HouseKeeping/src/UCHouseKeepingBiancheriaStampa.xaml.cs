using Controlli;
using HouseKeeping.Model;
using HouseKeeping.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace HouseKeeping
{
    public partial class UCHouseKeepingBiancheriaStampa
    {
        HouseKeepingVVM model = null;

        public UCHouseKeepingBiancheriaStampa()
        {
            InitializeComponent();
        }
        public UCHouseKeepingBiancheriaStampa(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            CambiaListaSettori(sender);
        }
        private void CheckBox_Unchecked(object sender, RoutedEventArgs e)
        {
            CambiaListaSettori(sender);
        }

        /// <summary>
        /// Checked and Unchecked both come here. Only the entry with Id 0 acts on the others: bridator
        /// state is copied to every other sector. Ticking any other entry changes only itself.
        /// </summary>
        private void CambiaListaSettori(object sender)
        {
            CheckBox cb = sender as CheckBox;
            Housekeepingtabelle dcHotel = cb.DataContext as Housekeepingtabelle;
            // Checkboxes bound to anything other than Housekeepingtabelle are ignored.
            if (dcHotel == null)
                return;
            if (dcHotel.Id == 0)
            {
                foreach (Housekeepingtabelle ho in model.ListaSettoriStampa.Where(x => x.Id != 0))
                    ho.SelezioneStampa = dcHotel.SelezioneStampa;
            }
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            txtDataInizio.Focus();
        }
    }
}
