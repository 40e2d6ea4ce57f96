using Annotazioni.Model;
using Annotazioni.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Annotazioni
{
    /// <summary>
    /// Logica di interazione per UCAnnotazioniPreparazioneCameraVisualizza.xaml
    /// </summary>
    public partial class UCAnnotazioniPreparazioneCameraVisualizza : UserControl
    {
        private AnnotazioniVVM model = null;
        public UCAnnotazioniPreparazioneCameraVisualizza()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Shows the linen lines of the current room-preparation note, bound to the shared view
        /// model.
        /// </summary>
        public UCAnnotazioniPreparazioneCameraVisualizza(AnnotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// A double click deletes the selected linen line after a confirmation; with no line
        /// selected nothing happens.
        /// </summary>
        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.CancellaAnnotazioniPreparazioneCamera();
        }

        /// <summary>
        /// Leaving the quantity box adds the chosen linen type with bridator quantity, unless that type
        /// is already on the note.
        /// </summary>
        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            model.AggiungiAnnotazioniPreparazioneCamera();
        }
    }
}
