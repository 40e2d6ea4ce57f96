/*
 * Code-behind for a notes page in the 2021 forms: it only loads its XAML layout and exposes the
 * note0 scroll area from that layout through a property, so other code can reach that section.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;
using DichiarazioniAnnuali.Cache;
using Libreria.Mie_Form;
using DichiarazioniAnnuali.VVModel.Utilita;
using LibreriaPDF;
using System.Xml.Serialization;
using Libreria.TelematicoValidator;
using IO = System.IO;
using Microsoft.Win32;
using System.Linq.Expressions;
using LibreriaPaghe;
using LibreriaPaghe.Modelli;
using GestioneAnagrafica.AnagDB;
using ControlliTelematici;

namespace DichiarazioniAnnuali.Anno2021
{
    /// <summary>
    /// Interaction logic for UCAnnotazioni.xaml
    /// </summary>
    public partial class UCAnnotazioni : UserControl
    {
        /// <summary>
        /// Wraps the generated note0 field; the setter replaces only the field reference, not the
        /// element the page displays.
        /// </summary>
        public System.Windows.Controls.ScrollViewer Note0 { get { return note0; } set { note0 = value; } }

        /// <summary>
        /// Builds the notes container page from bridator XAML.
        /// </summary>
        public UCAnnotazioni()
        {
            InitializeComponent();
        }
    }
}
