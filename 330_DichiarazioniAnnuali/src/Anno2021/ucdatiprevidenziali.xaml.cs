/*
 * Exposes five scroll panels of this control, ParteC0 through ParteC4, as public pass-through
 * properties over the lowercase fields the XAML layout fills. Reads before the constructor has run
 * InitializeComponent return null.
 */
using System.Windows;
using System.Windows.Controls;
using ControlliTelematici.ControlliModelli.Anno2018;

namespace DichiarazioniAnnuali.Anno2021
{
    public partial class UCDatiPrevidenziali : UserControl
    {
        public ScrollViewer ParteC0
        {
            get
            {
                return partec0;
            }
            set
            {
                // Assigning swaps only the returned reference; the panel displayed by the layout
                // is unchanged.
                partec0 = value;
            }
        }
        public ScrollViewer ParteC1
        {
            get
            {
                return partec1;
            }
            set
            {
                partec1 = value;
            }
        }
        public ScrollViewer ParteC2
        {
            get
            {
                return partec2;
            }
            set
            {
                partec2 = value;
            }
        }
        public ScrollViewer ParteC3
        {
            get
            {
                return partec3;
            }
            set
            {
                partec3 = value;
            }
        }
        public ScrollViewer ParteC4
        {
            get
            {
                return partec4;
            }
            set
            {
                partec4 = value;
            }
        }
       
        public UCDatiPrevidenziali()
        {
            // Fills partec0 to partec4, so the ParteC properties are usable only after this
            // returns.
            InitializeComponent();
        }
    }
}
