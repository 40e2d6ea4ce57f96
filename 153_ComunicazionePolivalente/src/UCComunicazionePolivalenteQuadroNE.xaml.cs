/*
 * Code-behind for the NE quadro view. The constructor loads the XAML, binds the view to the given
 * ComunicazionePolivalenteVVM and registers the view on that view model's UCCPNE property. Each
 * handler then forwards a user action to that same view model. Double-clicking a row opens it
 * through ModificaNE, leaving the clifor combo calls LetturaClifor, and the exit button calls
 * EsciPageQuadri.
 */
#region using
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Model = ComunicazionePolivalente.Model;
using VVM = ComunicazionePolivalente.VVModel;
using Microsoft.Win32;

#endregion

namespace ComunicazionePolivalente
{
    /// <summary>
    /// Logica di interazione per UCComunicazionePolivalenteQuadroNE.xaml
    /// </summary>
    public partial class UCComunicazionePolivalenteQuadroNE : UserControl
    {
        #region Dichiarazioni
        private VVM.ComunicazionePolivalenteVVM model = null;
        #endregion

        #region Costruttori
        public UCComunicazionePolivalenteQuadroNE()
        {

        }

        public UCComunicazionePolivalenteQuadroNE(VVM.ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registering here, after DataContext is set, gives the view model a back reference to
            // this view.
            model.UCCPNE = this;
        }

        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageQuadri();

        }

        private void lstSpesometroNE_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Model.Spesometrone tmp = new Model.Spesometrone();
            // The explicit cast throws if the selected item is not a Spesometrone. With no
            // selection it yields null, and the handler returns without calling ModificaNE.
            tmp = (ComunicazionePolivalente.Model.Spesometrone)lstSpesometroNE.SelectedItem;
            if (tmp == null)
                return;
            model.ModificaNE(tmp.Id);
        }
        private void cmbClifor_LostFocus(object sender, RoutedEventArgs e)
        {
            // Reads the clifor id from the current NE record and passes it together with the
            // quadro code "NE".
            model.LetturaClifor(model.SpesometroNECorrente.IdClifor, "NE");

        }
    }
}
