/*
 * User control that draws one bordered label per dated contact into stkGiorni. It rebuilds the
 * whole list from the view model at construction and then on a one-minute DispatcherTimer. Each
 * redraw calls GetGiorni, which goes to the database. Labels for entries that share the same Data
 * carry a tooltip that joins every description for that date.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Documents;
using System.Windows.Controls.Primitives;
using System.Data;
using System.Windows.Threading;
using System.Diagnostics.Metrics;
using Libreria;
using Libreria.DataContext;
using System.Text;
using MatrimoniDateContatti.VVModel;

namespace MatrimoniDateContatti
{
    /// <summary>
    /// Logica di interazione per ucmatrimonidatecontatti.xaml
    /// </summary>
    public partial class UCMatrimoniTipiEventi : UserControl
    {
        DispatcherTimer refreshtimer = new DispatcherTimer();
        private MatrimoniDateContattiVVM model = null;

        public UCMatrimoniTipiEventi(MatrimoniDateContattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            disegnagiorni();

            // TimeSpan(0, 1, 0) is hours, minutes, seconds, so the list is rebuilt once a minute
            // on the UI thread.
            refreshtimer.Interval = new TimeSpan(0, 1, 0);
            refreshtimer.Tick += Refreshtimer_Tick; ;
            refreshtimer.Start();
        }

        private void Refreshtimer_Tick(object? sender, EventArgs e)
        {
            disegnagiorni();
        }

        private void Model_DataCorrenteChangedEvent()
        {
            disegnagiorni();
        }

        private void disegnagiorni()
        {
            // Clearing first keeps repeated redraws from stacking old labels under the new ones.
            stkGiorni.Children.Clear();

            List<MatrimoniDateContatti.Model.Contatto> giorni= model.GetGiorni();

            DateTime datareference= model.DataCorrente.AddMonths(1);

            foreach (var item in giorni)
            {
                DateTime data = item.Data;
                Label label = new Label();
                label.BorderBrush = Brushes.Black;
                label.BorderThickness = new Thickness(1);
                label.HorizontalAlignment = HorizontalAlignment.Stretch;
                label.HorizontalContentAlignment = HorizontalAlignment.Center;
                label.FontSize = 15;
                label.FontWeight = FontWeights.Bold;                    

                // Dates are compared as full DateTime values, time included. Example: two contacts
                // with the same Data produce two labels, and each label's tooltip holds both
                // descriptions, each followed by a line break.
                if(giorni.Count(x => x.Data == data)>0)
                {
                    label.Background = Brushes.Red;
                    StringBuilder stringBuilder = new StringBuilder();
                    foreach (var dato in giorni.Where(x => x.Data == data))
                    {
                        stringBuilder.Append(dato.Descrizione + Environment.NewLine);
                    }
                    label.ToolTip = stringBuilder;
                    stkGiorni.Children.Add(label);
                }
                else
                    label.Background = Brushes.Green;
                label.Content = data.ToString("dd/MM/yyyy");
            }
        }
    }
}
