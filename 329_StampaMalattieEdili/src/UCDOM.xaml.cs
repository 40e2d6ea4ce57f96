using DocumentFormat.OpenXml.Spreadsheet;
using DocumentFormat.OpenXml.Wordprocessing;
using System.Windows;
using System.Windows.Controls;
using Microsoft.EntityFrameworkCore;
using Libreria;
using Controlli;
using GestioneAnagrafica.Model;
using StampaMalattieEdili.VVModel;
using DocumentFormat.OpenXml.Bibliography;

namespace StampaMalattieEdili
{
    /// <summary>
    /// Logica di interazione per UCDOM.xaml
    /// </summary>
    public partial class UCDOM : UserControl
    {
        /// <summary>
        /// Holds no logic of bridator own; only the generated initialisation runs.
        /// </summary>
        public UCDOM()
        {
            InitializeComponent();
        }
    }
}
