/*
 * Window that shows the document string passed to its constructor by handing it to the vdoc
 * control once InitializeComponent has created it.
 */
using System.Windows;
using System.Windows.Controls;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniDocumento.xaml
    /// </summary>
    public partial class WPFPrenotazioniDocumento : Window
    {
        public WPFPrenotazioniDocumento(string documento)
        {
            InitializeComponent();
            vdoc.Documento = documento;
        }
    }
}
