/*
 * Hosts a WPF annotations user control whose layout comes from its markup. It also lets callers
 * read or replace the control's note0 scroll viewer through the Note0 property.
 */
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.Controls;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.ChangeTracking.Internal;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2025
{
    /// <summary>
    /// Logica di interazione per UCAnnotazioni.xaml
    /// </summary>
    public partial class UCAnnotazioni : UserControl
    {
        public UCAnnotazioni()
        {
            InitializeComponent();
        }

        public ScrollViewer Note0
        {
            get { return note0; }
            // Setting this changes only the field this control holds; the element already placed
            // in the layout is not moved or replaced.
            set { note0 = value; }
        }

    }
}
