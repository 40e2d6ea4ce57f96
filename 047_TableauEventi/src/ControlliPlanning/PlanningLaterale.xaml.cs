/*
 * The planning's side column, with one DatiCameraLateralePlanning row per room in the model's
 * ListaSale, stacked in stkVisualizza. The constructor and Refresh both clear the stack and
 * rebuild it from the model, reading row height and font size at that moment, so a zoom change
 * takes effect only through a rebuild. SetTooltip and SetDati find a row by the room id kept in
 * its Tag; the other methods pass a call on to every row. One handler keeps the vertical scroll in
 * step with another view, and another rebuilds the rows when the zoom changes.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using TableauEventi.Model;
using TableauEventi.VVModel;

namespace TableauEventi.ControlliPlanning
{
    /// <summary>
    /// Interaction logic for PlanningLaterale.xaml
    /// </summary>
    public partial class PlanningLaterale : UserControl
    {
        private PlanningEventiVVM model;
        public PlanningLaterale(PlanningEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            stkVisualizza.Children.Clear();
            foreach(Risorsa sala in model.ListaSale)
				stkVisualizza.Children.Add(creacamera(sala));

        }
        /// <summary>
        /// Copies the vertical offset from the event so this column scrolls vertically together
        /// with the view that raised it.
        /// </summary>
        private void model_ScrolllateraleChanged(object sender, ScrollChangedEventArgs e)
        {
            scrollLaterale.ScrollToVerticalOffset(e.VerticalOffset);
        }
        private void model_CoefficienteZoomChanged(object sender, EventArgs e)
        {
            Refresh();
        }
        /// <summary>
        /// Each call also sets the canvas height to twice the model's row height. All rows use the
        /// same value, so later calls just write it again. If ListaSale is empty, no row is built
        /// and cnv keeps its previous height.
        /// </summary>
        private DatiCameraLateralePlanning creacamera(Risorsa sala)
        {
            DatiCameraLateralePlanning retVal;

            retVal = new DatiCameraLateralePlanning(sala, (double)model.dimensionefont.Value);
            retVal.Height = model.AltezzaPerCoefficiente;
            cnv.Height = model.AltezzaPerCoefficiente * 2;
            retVal.FontSize = (double)model.dimensionefont.Value;
            return retVal;
        }
        public void Refresh()
        {
            stkVisualizza.Children.Clear();
            foreach (Risorsa sala in model.ListaSale)
                stkVisualizza.Children.Add(creacamera(sala));
        }
        public void Update()
        {
            // Looping over the children as UserControl assumes every child is one, which holds
            // while only creacamera fills the stack.
            foreach (UserControl control in stkVisualizza.Children)
			{
                control.UpdateLayout();
            }
        }
        public Size GetSize()
        {

            // The width is fixed at 150 and the height is rooms × cnv.Height. For example, 10
            // rooms at row height 30 give cnv 60 and a total height of 600.
            return new Size(150, model.ListaSale.Count * cnv.Height);
        }
        public void SetTooltip(int idcamera, string tooltip)
        {
            foreach (UserControl control in stkVisualizza.Children)
            {
                if (control is DatiCameraLateralePlanning)
                {
                    // Unboxing Tag to int works only when Risorsa.Id is an int. The loop stops at
                    // the first match, so a repeated id updates only the first row.
                    int id = (int)((DatiCameraLateralePlanning)control).Tag;
                    if (id == idcamera)
                    {
                        ((DatiCameraLateralePlanning)control).ToolTip = tooltip;
                        break;
                    }
                }
            }

        }
        public void SetDati(int idcamera, string campo1, string campo2)
        {
            foreach (UserControl control in stkVisualizza.Children)
            {
                if (control is DatiCameraLateralePlanning)
                {
                    int id = (int)((DatiCameraLateralePlanning)control).Tag;
                    if (id == idcamera)
                    {
                        ((DatiCameraLateralePlanning)control).txtTipologia.Text = campo2;
                        ((DatiCameraLateralePlanning)control).txtTipologia.Foreground = getforecolor(((DatiCameraLateralePlanning)control).txtTipologia.Background);

                        break;
                    }
                }
            }
        }
        public void SetDati(int idcamera, string campo1, string campo2,string campo3)
        {
            foreach (UserControl control in stkVisualizza.Children)
            {
                if (control is DatiCameraLateralePlanning)
                {
                    int id = (int)((DatiCameraLateralePlanning)control).Tag;
                    if (id == idcamera)
                    {
                        ((DatiCameraLateralePlanning)control).txtTipologia.Text = campo3;
                        ((DatiCameraLateralePlanning)control).txtTipologia.Foreground = getforecolor(((DatiCameraLateralePlanning)control).txtTipologia.Background);
                        break;
                    }
                }
            }
        }
        /// <summary>
        /// Uses the same lightness rule as the row control: the mean of the largest and smallest
        /// channels, with white text at or below 0.5 and black above. The brush must be a
        /// SolidColorBrush.
        /// </summary>
        private Brush getforecolor(System.Windows.Media.Brush b)
        {
            Brush objRet = Brushes.Black;
            System.Windows.Media.Color colsfondo;
            colsfondo = ((SolidColorBrush)b).Color;
            decimal prcr, prcg, prcb;
            prcr = Convert.ToDecimal(colsfondo.R) / 255;
            prcg = Convert.ToDecimal(colsfondo.G) / 255;
            prcb = Convert.ToDecimal(colsfondo.B) / 255;
            decimal min = prcr;
            decimal max = prcr;
            if (prcg > min)
                min = prcg;
            if (prcb > min)
                min = prcb;
            if (prcg < max)
                max = prcg;
            if (prcb < max)
                max = prcb;
           if (((min + max) / 2) <= 0.5m)
                objRet = Brushes.White;
            return objRet;
        }
		public void SettaAssegnazione()
		{
            // Sets each row's text field to 100 units wide.
            foreach (UserControl control in stkVisualizza.Children)
            {
                if (control is DatiCameraLateralePlanning)
                {
                    ((DatiCameraLateralePlanning)control).SettaAssegnazione();
                }
            }
        }
        public void RemoveBinding()
		{
            foreach (UserControl control in stkVisualizza.Children)
            {
                if (control is DatiCameraLateralePlanning)
                {
                    ((DatiCameraLateralePlanning)control).RemoveBinding();
                }
            }
        }
    }
}
