/*
 * Hosts fifteen scroll panels, ParteB0 through ParteB14, and hands them out as public properties
 * so other code can reach each panel of this control. Each property is a plain pass-through to the
 * field of the same name in lower case, which the XAML layout fills when the constructor calls
 * InitializeComponent. No property checks, copies or caches anything, so callers get the very
 * panel instance the layout holds.
 */
using System.Windows;
using System.Windows.Controls;
using ControlliTelematici.ControlliModelli.Anno2018;
using Controlli;

namespace DichiarazioniAnnuali.Anno2021
{
    public partial class UCDatiFiscali : UserControl
    {
        /// <summary>
        /// Returns parteb0, which is null until InitializeComponent has run in the constructor.
        /// </summary>
        public ScrollViewer ParteB0
        {
            get
            {
                return parteb0;
            }
            set
            {
                // The setter only changes which object the property hands back; the panel drawn on
                // screen stays the one the layout created, and null is accepted.
                parteb0 = value;
            }
        }
        public ScrollViewer ParteB1
        {
            get
            {
                return parteb1;
            }
            set
            {
                parteb1 = value;
            }
        }
        public ScrollViewer ParteB2
        {
            get
            {
                return parteb2;
            }
            set
            {
                parteb2 = value;
            }
        }
        public ScrollViewer ParteB3
        {
            get
            {
                return parteb3;
            }
            set
            {
                parteb3 = value;
            }
        }
        public ScrollViewer ParteB4
        {
            get
            {
                return parteb4;
            }
            set
            {
                parteb4 = value;
            }
        }
        public ScrollViewer ParteB5
        {
            get
            {
                return parteb5;
            }
            set
            {
                parteb5 = value;
            }
        }
        public ScrollViewer ParteB6
        {
            get
            {
                return parteb6;
            }
            set
            {
                parteb6 = value;
            }
        }
        public ScrollViewer ParteB7
        {
            get
            {
                return parteb7;
            }
            set
            {
                parteb7 = value;
            }
        }
        /// <summary>
        /// ParteB8 follows the same pass-through pattern, and the number in each property name
        /// matches the number in its field, here parteb8.
        /// </summary>
        public ScrollViewer ParteB8
        {
            get
            {
                return parteb8;
            }
            set
            {
                parteb8 = value;
            }
        }
        public ScrollViewer ParteB9
        {
            get
            {
                return parteb9;
            }
            set
            {
                parteb9 = value;
            }
        }
        public ScrollViewer ParteB10
        {
            get
            {
                return parteb10;
            }
            set
            {
                parteb10 = value;
            }
        }
        public ScrollViewer ParteB11
        {
            get
            {
                return parteb11;
            }
            set
            {
                parteb11 = value;
            }
        }
        public ScrollViewer ParteB12
        {
            get
            {
                return parteb12;
            }
            set
            {
                parteb12 = value;
            }
        }
        public ScrollViewer ParteB13
        {
            get
            {
                return parteb13;
            }
            set
            {
                parteb13 = value;
            }
        }
        /// <summary>
        /// ParteB14 is the last of the fifteen panels, numbered from 0.
        /// </summary>
        public ScrollViewer ParteB14
        {
            get
            {
                return parteb14;
            }
            set
            {
                parteb14 = value;
            }
        }
        #region Costruttore
        public UCDatiFiscali()
        {
            // Must run before any ParteB property is read, since it assigns the fields those
            // properties return.
            InitializeComponent();
        }
        #endregion
    }
}
