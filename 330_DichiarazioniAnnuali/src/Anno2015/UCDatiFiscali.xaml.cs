using System.Windows.Controls;


namespace DichiarazioniAnnuali.Anno2015
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali.xaml
    /// </summary>
    public partial class UCDatiFiscali : UserControl
    {
        /// <summary>
        /// prima sezione documento
        /// </summary>
    public ScrollViewer ParteB0 
        { 
            // Exposes the first named section from the XAML. The sections run from ParteB0 to
            // ParteB10, eleven in all.
            get 
            { 
                return parteb0; 
            }
            // Assigning only swaps the field. The control already in the visual tree is not
            // replaced.
            set 
            { 
                parteb0 = value; 
            }
        }

        /// <summary>
        /// seconda sezione documento
        /// </summary>
        public ScrollViewer ParteB1
        {
            // The same pattern as ParteB0 applies to every following section.
            get
            {
                return parteb1;
            }
            set
            {
                parteb1 = value;
            }
        }

        /// <summary>
        /// terza sezione documento
        /// </summary>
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

        /// <summary>
        /// quarta sezione documento
        /// </summary>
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

        /// <summary>
        /// quinta sezione documento
        /// </summary>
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

        /// <summary>
        /// Sesta sezione documento
        /// </summary>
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

        /// <summary>
        /// settima sezione documento
        /// </summary>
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

        /// <summary>
        /// ottava sezione documento
        /// </summary>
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
        /// nona sezione documento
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

        /// <summary>
        /// decima sezione documento
        /// </summary>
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

        /// <summary>
        /// undicesima sezione documento
        /// </summary>
        public ScrollViewer ParteB10
        {
            // The last section. Bridator index, 10, matches the UCDatiFiscali10 control.
            get
            {
                return parteb10;
            }
            set
            {
                parteb10 = value;
            }
        }

        /// <summary>
        /// Prima sezione
        /// </summary>
        public UCDatiFiscali()
        {
            // The parteb fields are filled only here, so every ParteB property is null before this
            // call.
            this.InitializeComponent();
        }
    }
}
