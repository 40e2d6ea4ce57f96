/*
 * Code-behind for the export form. The constructor that takes the view model sets it as
 * DataContext, so the XAML bindings and commands resolve against that instance.
 */
using System.Windows.Controls;
using GPEsportazionePresenze.DataAccess;
using GPEsportazionePresenze.VVModel;
using Libreria;

namespace GPEsportazionePresenze
{
    /// <summary>
    /// Logica di interazione per UCGPEsportazionePresenze.xaml
    /// </summary>
    public partial class UCGPEsportazionePresenze : UserControl
    {
        private GPEsportazionePresenzeVVM model = null;
        public UCGPEsportazionePresenze()
        {
            InitializeComponent();
        }

        public UCGPEsportazionePresenze(GPEsportazionePresenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
       }

    }
}
