/*
 * Four WPF user controls, each built only by loading its own XAML layout, with no data context or
 * event logic set in code.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using VVModels;

namespace DichiarazioniAnnuali.Anno2015
{
    public partial class UCDatiPrevidenziali0 : UserControl
    {

        /// <summary>
        /// This file holds four controls. Each one loads bridator own XAML file through
        /// InitializeComponent.
        /// </summary>
        public UCDatiPrevidenziali0()
        {
            InitializeComponent();
        }
    }

    public partial class UCDatiPrevidenziali1 : UserControl
    {

        /// <summary>
        /// Same pattern as the control above: the constructor only loads the layout.
        /// </summary>
        public UCDatiPrevidenziali1()
        {
            InitializeComponent();
        }


    }


    public partial class UCDatiPrevidenziali2 : UserControl
    {

        public UCDatiPrevidenziali2()
        {
            InitializeComponent();
        }


    }

    public partial class UCDatiPrevidenziali3 : UserControl
    {

        /// <summary>
        /// With no DataContext set here, bindings resolve against the one inherited from the
        /// hosting element.
        /// </summary>
        public UCDatiPrevidenziali3()
        {
            InitializeComponent();
        }


    }
}
