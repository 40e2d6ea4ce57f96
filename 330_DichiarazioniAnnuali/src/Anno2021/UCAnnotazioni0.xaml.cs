/*
 * Code-behind for the 2021 notes table: it loads its XAML layout and keeps a selection handler
 * whose body is empty, so changing the selection in the list runs no code here.
 */
using GestioneAnagrafica.GestioneAnagrafica;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using GestioneAnagrafica.AnagDB;
using GestioneAnagrafica.AnagModel;
using Libreria.Mie_Form;
using System.Xml.Serialization;
using Libreria.TelematicoValidator;
using Controlli;
using DichiarazioniAnnuali.Cache;

namespace DichiarazioniAnnuali.Anno2021
{
    /// <summary>
    /// Interaction logic for UCAnnotazioni0.xaml
    /// </summary>
    public partial class UCAnnotazioni0 : UserControl
    {
        /// <summary>
        /// Builds the notes table from bridator XAML.
        /// </summary>
        public UCAnnotazioni0()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Body is empty on purpose of nothing shown; if the XAML names this handler, removing the
        /// method stops the build.
        /// </summary>
        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
        }

        
    }
}
