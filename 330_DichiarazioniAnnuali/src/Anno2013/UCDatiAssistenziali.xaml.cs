/*
 * Loads its markup and exposes the four scroll viewers parted0 to parted3 as ParteD0 to ParteD3
 * for outside code.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Int32 = System.Int32;
using Controlli;

namespace DichiarazioniAnnuali.Anno2013
{
    /// <summary>
    /// Logica di interazione per UCDatiAssistenziali.xaml
    /// </summary>
    public partial class UCDatiAssistenziali : UserControl
    {
        /// <summary>
        /// These properties read and write the fields generated from the markup names. Assigning
        /// one swaps only the field reference, and the viewer shown on screen stays the one
        /// InitializeComponent created.
        /// </summary>
        public ScrollViewer ParteD0 { get { return parted0; } set { parted0 = value; } }
        public ScrollViewer ParteD1 { get { return parted1; } set { parted1 = value; } }
        public ScrollViewer ParteD2 { get { return parted2; } set { parted2 = value; } }
        public ScrollViewer ParteD3 { get { return parted3; } set { parted3 = value; } }

        public UCDatiAssistenziali()
        {
            InitializeComponent();
        }
    }
}
