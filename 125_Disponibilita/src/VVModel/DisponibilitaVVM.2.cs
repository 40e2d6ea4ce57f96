/*
 * Builds one WPF tree node per sold-item detail, laid out as a row of three thin-bordered cells:
 * the subject description, the current quantity colored by its change, and the previous quantity.
 */
using Libreria;
using System.Data.Common;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using Disponibilita.Model;
using LibreriaHotel.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace Disponibilita.VVModel
{
    public partial class DisponibilitaVVM:ZENRELORModel
    {
        private TreeViewItem CreaTreeViewItem(DatoVendutoDettaglio itemd)
        {
            TreeViewItem nodo = new TreeViewItem();
            StackPanel sp = new StackPanel() { Orientation = System.Windows.Controls.Orientation.Horizontal };
            // The header is a horizontal panel, so the cells added below sit side by side as one
            // row; fixed widths (300, 50, 50) keep rows from different nodes aligned.
            nodo.Header = sp;

            Border borderCella1 = new Border() { BorderThickness = new Thickness(0.2), BorderBrush = Brushes.Black };
            TextBlock tb1 = new TextBlock() { Text = itemd.DescrizioneSoggetto, Width = 300 };  
            borderCella1.Child = tb1;
            sp.Children.Add(borderCella1);

            Border borderCella2 = new Border() { BorderThickness = new Thickness(0.2), BorderBrush = Brushes.Black };
            // The "####" format leaves a zero quantity as an empty cell, while 1234 shows as
            // "1234".
            TextBlock tb2 = new TextBlock() {Text = itemd.QuantitaCorrente.ToString("####"),Width = 50 ,TextAlignment=TextAlignment.Right};
            // Compares against the previous quantity: current 5 vs previous 3 is green, 2 vs 3 is
            // red, and equal values are black.
            if (itemd.QuantitaCorrente > itemd.QuantitaPrecedente) tb2.Foreground=Brushes.Green;
            else if(itemd.QuantitaCorrente < itemd.QuantitaPrecedente) tb2.Foreground = Brushes.Red;
            else tb2.Foreground = Brushes.Black;
            borderCella2.Child = tb2;
            sp.Children.Add(borderCella2);


            Border borderCella3 = new Border() { BorderThickness = new Thickness(0.2), BorderBrush = Brushes.Black };
            TextBlock tb3 = new TextBlock() { Text = itemd.QuantitaPrecedente.ToString("####"), Width = 50, TextAlignment = TextAlignment.Right };
            borderCella3.Child = tb3;
            sp.Children.Add(borderCella3);


            // The node gets no child items here.
            return nodo;
        }




    }
}
