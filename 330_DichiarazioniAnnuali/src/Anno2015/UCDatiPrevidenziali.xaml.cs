/*
 * WPF user control that loads its layout and exposes four scroll viewers, partec0 through partec3,
 * as public properties so outside code can reach them.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using VVModels;

namespace DichiarazioniAnnuali.Anno2015
{
    public partial class UCDatiPrevidenziali : UserControl
    {

        /// <summary>
        /// Each of these four properties returns its scroll viewer; the setter only rebinds the
        /// field and does not place the new control in the layout.
        /// </summary>
        public ScrollViewer ParteC0
        {
            set
            {
                partec0 = value;
            }
            get
            {
                return partec0;
            }
        }

        public ScrollViewer ParteC1
        {
            set
            {
                partec1 = value;
            }
            get
            {
                return partec1;
            }
        }

        public ScrollViewer ParteC2
        {
            set
            {
                partec2 = value;
            }
            get
            {
                return partec2;
            }
        }

        public ScrollViewer ParteC3
        {
            set
            {
                partec3 = value;
            }
            get
            {
                return partec3;
            }
        }

        public UCDatiPrevidenziali()
        {
            InitializeComponent();
        }


    }
}
