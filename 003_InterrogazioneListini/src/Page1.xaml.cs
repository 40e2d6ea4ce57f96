/*
 * Sets up the price-list query page: one provider feeds one view-model, and that view-model is
 * shared by the first user control, which is shown in the page's grid.
 */
using System.Collections;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using InterrogazioneListini.Model;
using InterrogazioneListini.DataAccess;
using InterrogazioneListini.VVModel;
using Microsoft.EntityFrameworkCore;
using Libreria;

namespace InterrogazioneListini
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private InterrogazioneListiniVVM model = null;

        public Page1()
        {
            InitializeComponent();

            InterrogazioneListiniProvider DB = new InterrogazioneListiniProvider(); 
            
            model = new InterrogazioneListiniVVM( DB );


            // *** Codice UserControl ***
            UCInterrogazioneListini UCUser = new UCInterrogazioneListini( model );

            // The view-model's stack of controls starts with this control at the bottom; 20 is
            // only the starting capacity, and the stack can grow past it.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(UCUser);

            zenrelorGrid1.Children.Add(UCUser);

        }
    }
}
