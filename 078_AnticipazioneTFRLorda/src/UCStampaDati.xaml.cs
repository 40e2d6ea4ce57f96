using System.Windows;
using System.Windows.Controls;

namespace AnticipazioneTFRLorda
{
    /// <summary>
    /// Logica di interazione per UCStampaDati.xaml
    /// </summary>
    public partial class UCStampaDati : UserControl
    {
        
        /// <summary>
        /// Layout for the printed summary. Bridator data comes from the DatoStampa item handed to the
        /// print window.
        /// </summary>
        public UCStampaDati()
        {
            InitializeComponent();
        }
       
    }
}
