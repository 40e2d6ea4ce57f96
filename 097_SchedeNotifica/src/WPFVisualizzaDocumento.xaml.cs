/*
 * Window that shows a document string in its vdoc control. It closes itself when the control
 * raises OnCloseEvent.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace SchedeNotifica
{
    /// <summary>
    /// Logica di interazione per WPFVisualizzaDocumento.xaml
    /// </summary>
    public partial class WPFVisualizzaDocumento : Window
    {
        public WPFVisualizzaDocumento(string documento)
        {
            InitializeComponent();
            vdoc.Documento = documento;
            vdoc.OnCloseEvent += Vdoc_OnCloseEvent;
        }

        private void Vdoc_OnCloseEvent()
        {
            this.Close();
        }
    }
}
