/*
 * Exposes five ScrollViewer sections of this user control through public properties so other code
 * can read or replace them.
 */
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024 
{ // nuovo UC dinamico per la gestione della dichiarazione dei redditi anno 2023,

    public partial class UCDatiPrevidenziali : UserControl
    {
        /// <summary>
        /// Each setter only reassigns the field, so the element already placed in the visual tree
        /// stays where it is.
        /// </summary>
        public ScrollViewer ParteC0 { get { return partec0; } set { partec0 = value; } }
        public ScrollViewer ParteC1 { get { return partec1; } set { partec1 = value; } }
        public ScrollViewer ParteC2 { get { return partec2; } set { partec2 = value; } }
        public ScrollViewer ParteC3 { get { return partec3; } set { partec3 = value; } }
        public ScrollViewer ParteC4 { get { return partec4; } set { partec4 = value; } }
        public UCDatiPrevidenziali()
        {
            InitializeComponent();           
        }
    }
}
