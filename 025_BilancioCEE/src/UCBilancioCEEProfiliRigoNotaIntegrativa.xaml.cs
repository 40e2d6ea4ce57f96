/*
 * Row view for note settings within a profile. Each button carries a numeric id in its Tag and
 * passes it to the matching model method for the introduction, comment, conformity or prospetto.
 * The view uses the shared model only as DataContext and call target and does not register itself
 * on it.
 */
using BilancioCEE.Model;
using Controlli;
using System;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProfiliRigoNotaIntegrativa.xaml
    /// </summary>
    public partial class UCBilancioCEEProfiliRigoNotaIntegrativa : UserControl
    {
        VVModel.BilancioCEEVVM model = null;
        public UCBilancioCEEProfiliRigoNotaIntegrativa()
        {
        }
        public UCBilancioCEEProfiliRigoNotaIntegrativa(VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void BtnIntroduzione_Click(object sender, RoutedEventArgs e)
        {
            Controlli.Button bt = (Controlli.Button)sender;
            // Convert.ToInt32 on the boxed Tag returns 0 for null and throws on non-numeric text.
            model.ModificaIntroduzioneNI(Convert.ToInt32(bt.Tag));
        }
        private void BtnCommento_Click(object sender, RoutedEventArgs e)
        {
            Controlli.Button bt = (Controlli.Button)sender;
            model.ModificaCommentoNI(Convert.ToInt32(bt.Tag));
        }
        private void BtnConformita_Click(object sender, RoutedEventArgs e)
        {
            Controlli.Button bt = (Controlli.Button)sender;
            model.ModificaConformitaNI(Convert.ToInt32(bt.Tag));
        }

        private void BtnProspetto_Click(object sender, RoutedEventArgs e)
        {
            Controlli.Button bt = (Controlli.Button)sender;
            model.ModificaProspettoNI(Convert.ToInt32(bt.Tag));
        }
    }
}
