/*
 * The main data-viewing control binds to the shared view model and forwards its events to it. On
 * load it passes itself, and on clicks it passes either the clicked image or the TextBlock's tag.
 */
using GPCalcoloDati;
using GPVisualizzaDati.Model;
using GPVisualizzaDati.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using static GPVisualizzaDati.VVModel.GPVisualizzaDatiVVM;

namespace GPVisualizzaDati
{
    /// <summary>
    /// Interaction logic for UCGPVisualizzaDati.xaml
    /// </summary>
    public partial class UCGPVisualizzaDati : UserControl
    {
        GPVisualizzaDatiVVM model = null;
        public UCGPVisualizzaDati()
        {
            this.InitializeComponent();
        }

        public UCGPVisualizzaDati(GPVisualizzaDatiVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Loading runs once the control is in the visual tree, which happens after Page1 has
            // added it to the grid.
            this.model.CaricaGPDatiDipendenti(this);
        }

        private void Image_MouseDown(object sender, MouseButtonEventArgs e)
        {
            ImageZENRELOR image = sender as ImageZENRELOR;
            model.VediDettaglioDati(image);
        }

        private void TextBlock_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            //Si tratta di un textblock
            TextBlock textblock = sender as TextBlock;
            // The Tag must hold a boxed int, and the null check only skips senders that are not
            // TextBlocks.
            if (textblock != null) model.VediDettaglioDatiDipendente((int)textblock.Tag);
        }
    }
}
