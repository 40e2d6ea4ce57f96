/*
 * Shows a stored document in the vdoc control and relays that control's acquire request to its own
 * subscribers, then closes.
 */
using System.Collections.Generic;
using System.Windows;
using Controlli;
using Libreria;

namespace Arrivi
{
    /// <summary>
    /// Logica di interazione per WPFArriviDocumento.xaml
    /// </summary>
    public partial class WPFArriviDocumento : Window
    {
        public delegate void AcquisisciEvent();
        /// <summary>
        /// Starting with an empty handler lets OnAcquisisciEvent() be invoked even when nobody has
        /// subscribed.
        /// </summary>
        public event AcquisisciEvent OnAcquisisciEvent = ()=> { };
        string nomefile;
        List<byte[]> immagini = new List<byte[]>();
        int current = 0;
        int angle = 0;
        public WPFArriviDocumento(string documento)
        {
            InitializeComponent();
            vdoc.Documento = documento;
            vdoc.OnAcquisisciEvent += Vdoc_OnAcquisisciEvent;
        }

        /// <summary>
        /// Subscribers are notified before Close, while the window is still open.
        /// </summary>
        private void Vdoc_OnAcquisisciEvent()
        {
            OnAcquisisciEvent();
            Close();
        }
    }
}
