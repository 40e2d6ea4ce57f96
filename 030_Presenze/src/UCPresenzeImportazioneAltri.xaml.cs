using System.Windows.Controls;
using Presenze.VVModel;

namespace Presenze
{
    /// <summary>
    /// Importazione delle presenze dai tracciati degli altri programmi, scelto il tipo
    /// </summary>
    public partial class UCPresenzeImportazioneAltri : UserControl
    {
        public UCPresenzeImportazioneAltri(PresenzeVVM model)
        {
            InitializeComponent();
            DataContext = model;
        }
    }
}
