/*
 * Code-behind for a user control that runs only its generated initialisation. The print routine in
 * StampaMalattieVVM builds a new instance for each print and passes it, with the record list, to
 * ElsatixXPS.
 */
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
    /// Logica di interazione per UCStampaMalattieEdili.xaml
    /// </summary>
    public partial class UCStampaMalattieEdili : UserControl
    {
        public UCStampaMalattieEdili()
        {
            InitializeComponent();
        }
    }
}
