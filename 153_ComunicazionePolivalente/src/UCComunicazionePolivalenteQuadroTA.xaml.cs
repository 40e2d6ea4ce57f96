/*
 * Code-behind for the TA quadro view. The constructor loads the XAML and uses the given view model
 * as DataContext, and the exit button returns through the view model's EsciPageQuadri. Unlike the
 * other quadro views, this one does not register itself on the view model and has no list or
 * clifor handlers.
 */
#region using
using System.Windows;
using System.Windows.Controls;
using Model = ComunicazionePolivalente.Model;
using VVM = ComunicazionePolivalente.VVModel;
using Microsoft.Win32;

#endregion

namespace ComunicazionePolivalente
{
    /// <summary>
    /// Logica di interazione per UCComunicazionePolivalenteQuadroTA.xaml
    /// </summary>
    public partial class UCComunicazionePolivalenteQuadroTA : UserControl
    {
        #region Dichiarazioni
        private VVM.ComunicazionePolivalenteVVM model = null;
        #endregion

        #region Costruttori
        public UCComunicazionePolivalenteQuadroTA()
        {

        }

        public UCComunicazionePolivalenteQuadroTA(VVM.ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        #endregion

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageQuadri();

        }
    }
}
