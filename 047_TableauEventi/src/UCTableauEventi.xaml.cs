/*
 * Draws a month calendar of booking cells for the model's current hall, padded to whole
 * Monday-to-Sunday weeks. The constructor subscribes disegnatableau to DisegnaTableauEvent, so the
 * grid is rebuilt whenever the model raises that event, and it also draws once. Each draw picks a
 * scale that gives seven columns in LarghezzaUC, then places one CameraTableauEventi per day by
 * margin, shadowed according to booking state.
 */
using Controlli;
using Libreria;
using System;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Effects;
using TableauEventi.ControlliTableauEventi;
using TableauEventi.Model;
using TableauEventi.VVModel;

namespace TableauEventi
{
    /// <summary>
    /// Interaction logic for UCTableauEventi.xaml
    /// </summary>
    public partial class UCTableauEventi : UserControl
    {
        TableauEventiVVM model;
        int camereinorizzontale;
        int camereinverticale;
        double coefficiente;

        public UCTableauEventi()
        {
            InitializeComponent();
            
        }

        public UCTableauEventi(TableauEventiVVM model) : this()
        {
         


            this.model = model;

            this.DataContext = model;

            InfoPage.ImpostaDimensioniSchermo(this);

            model.AltezzaUC = this.Height;

            // Must be set before disegnatableau, whose coefficient search divides this width.
            model.LarghezzaUC = this.Width - 30;


          

            ToolBarTableauEventi toolbar = new ToolBarTableauEventi(model);

            

            model.DisegnaTableauEvent += disegnatableau;

            stkToolbar.Children.Add(toolbar);

            disegnatableau();
        }

        private void disegnatableau()
        {

            DateTime primodata;

            DateTime ultimodata;

            int ngiorni = DateTime.DaysInMonth(model.AnnoCorrente, model.MeseCorrente);

            DateTime primodelmese = new DateTime(model.AnnoCorrente, model.MeseCorrente, 1);

            DateTime ultimodelmese = primodelmese.AddMonths(1).AddDays(-1);

            // Leading days from the previous month, counted Monday-first: DayOfWeek is 0 for
            // Sunday, so -1 wraps to 6. A month starting on Wednesday gets 2.
            int iniziosettimana = (int)primodelmese.DayOfWeek - 1;

            if (iniziosettimana < 0) iniziosettimana = 6;

            // Trailing days up to Sunday. A month ending on Sunday gives 7, which is reset to 0.
            // One ending on Friday gives 2, so a 31-day month running Wednesday to Friday spans 35
            // days, or 5 weeks.
            int finesettimana = 7 - (int)ultimodelmese.DayOfWeek;

            if (finesettimana == 7) finesettimana = 0;

            ngiorni += iniziosettimana + finesettimana;

            primodata = primodelmese.AddDays(-iniziosettimana);

            ultimodata = ultimodelmese.AddDays(finesettimana);

            // Called with the whole padded range, before model.Prenotazioni is searched for each
            // cell below.
            model.CaricaCamere(primodata, ultimodata);

            // visualizzo i singoli giorni


            stkCentrale.Children.Clear();

            // Starting value for calcolacoefficiente, which steps down by 0.1 before bridator first
            // test, so the first scale tried is 2.9.
            coefficiente = 3.0;

            calcolacoefficiente();
           
            

            

            int j = 0;

            // After padding, ngiorni is a multiple of 7, so this is the exact number of week rows.
            camereinverticale = ngiorni / 7;

            for (int i = 0; i < camereinverticale; i++)
            {
                for (int z = 0; z < camereinorizzontale; z++)
                {
                    if (j < ngiorni)
                    {
                        DateTime giorno = primodata.AddDays(j);
                        // A booking that starts on the day takes priority. Otherwise the cell gets
                        // one whose DataInizio to DataFine range includes the day, or null.
                        Prenotazione p = model.Prenotazioni.FirstOrDefault(p => p.DataInizio == giorno);
                        if (p == null)
                            p= model.Prenotazioni.FirstOrDefault(p => p.DataInizio <= giorno && p.DataFine >= giorno);

                        CameraTableauEventi tc = new CameraTableauEventi(model.SalaCorrente.Id,  p,giorno);

                       
                        // ridimensionamento x all'occorrenza

                        if (coefficiente < 1)
                        {
                            // Cells are shrunk only below scale 1. With a larger coefficient they
                            // keep their natural size, while their positions still use it.
                            ScaleTransform st = new ScaleTransform(coefficiente, coefficiente);

                            tc.LayoutTransform = st;
                        }

                        // riposizionamento

                        double ypos = z * 210  * coefficiente + (z + 1) * 10 * coefficiente + 20 * coefficiente;

                        // Column z gives the left offset z*210c + (z+1)*10c + 20c, and row i gives
                        // the top offset i*110c + (i+1)*10c, used as Margin left and top. At c=1,
                        // z=2 and i=1 the cell sits at left 470, top 130.
                        double xpos = i * 110 * coefficiente + (i + 1) * 10 * coefficiente;
                        tc.HorizontalAlignment = HorizontalAlignment.Left;
                        tc.VerticalAlignment = VerticalAlignment.Top;
                        tc.Margin = new Thickness(ypos, xpos, 0, 0);


                        // effetto ombra per i giorni del mese corrente
                        if (giorno.Month == model.MeseCorrente)
                        {
                            // Only days of the current month get a shadow. It is black with no
                            // booking or with a null swOpzioneScaduta, red when that flag is true
                            // and yellow when it is false.
                            DropShadowEffect dse = new DropShadowEffect();

                            if (p != null)
                            {
                                if (p.swOpzioneScaduta == null)
                                    dse.Color = Colors.Black;
                                else
                                {
                                    if ((bool)p.swOpzioneScaduta)
                                        dse.Color = Colors.Red;
                                    else
                                        dse.Color = Colors.Yellow;
                                }
                            }
                            else
                                dse.Color = Colors.Black;

                            tc.Effect = dse;
                        }

                        

                        stkCentrale.Children.Add(tc);

                        j++;
                    }
                }
            }


            // The status bar is emptied and given one fixed label on each draw.
            stsbar.Items.Clear();

            TextBox tbstatus = nuovaTBStatusbar();

            tbstatus.Text = "Camere Occupate";

            stsbar.Items.Add(tbstatus);


        }

        TextBox nuovaTBStatusbar()
        {
            TextBox tb = new TextBox();

            tb.Background = Brushes.LightGray;

            tb.Focusable = false;

            tb.IsReadOnly = true;

            return tb;
        }

        /// <summary>
        /// Lowers coefficiente by 0.1 per pass and stops only when exactly 7 columns of width 210c
        /// fit, after truncation, into LarghezzaUC minus 80c. With LarghezzaUC 1500, scale 1.0
        /// gives 6.76, truncated to 6, while 0.9 gives (1500-72)/189 = 7.55, so the search stops at
        /// 0.9.
        /// </summary>
        private void calcolacoefficiente()
        {
            do
            {
                coefficiente -= 0.1;
                
                camereinorizzontale = (int)Math.Truncate((model.LarghezzaUC - 80 * coefficiente) / (210 * coefficiente));
            }
            while (camereinorizzontale != 7);
       
        }
    }
}
