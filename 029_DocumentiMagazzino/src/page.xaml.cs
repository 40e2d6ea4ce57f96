/*
 * Builds the page: one data provider feeds a single view-model, which receives the StackBottoni
 * panel and then the first user control, pushed as the bottom of a stack of controls and shown in
 * the grid.
 */
using DocumentiMagazzino.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace DocumentiMagazzino
{
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        DocumentiMagazzinoVVM model = null;

        public Page1()
        {
            this.InitializeComponent();

            DataAccess.DocumentiMagazzinoProvider dmProvider = new DataAccess.DocumentiMagazzinoProvider();
            model = new DocumentiMagazzinoVVM(dmProvider);
            model.Pannello = StackBottoni;
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Anagrafica";

            UCDocumentiMagazzino us = new UCDocumentiMagazzino(model);
            // The capacity of 20 only presizes the stack; it still grows past that.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(us);

            this.zenrelorGrid1.Children.Add(us);
        }
    }
}
