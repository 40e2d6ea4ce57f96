/*
 * Shows one resource in the planning side panel as a single text row. The constructor takes the
 * Risorsa as binding source and gives txtTipologia a white background and the passed font size. It
 * then uses getforecolor to pick black or white text for that background. The owning panel finds
 * the row through its Tag and calls the small methods here to change the tooltip, width, layout or
 * text colour.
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
    /// Interaction logic for DatiCameraLateralePlanning.xaml
    /// </summary>
    public partial class DatiCameraLateralePlanning : UserControl
    {
        Risorsa camera = new Risorsa();
        /// <summary>
        /// Builds the side-panel row for one room. The room is the DataContext for the XAML
        /// bindings, and bridator Id goes in Tag so PlanningLaterale can find the row by id.
        /// </summary>
        public DatiCameraLateralePlanning(Risorsa sala, double dimensionefont)
        {
            InitializeComponent();
            camera = sala;
            this.DataContext = camera;
            txtTipologia.Background= Brushes.White;
            txtTipologia.FontSize = dimensionefont;
            txtTipologia.Foreground = getforecolor(txtTipologia.Background);
            this.Tag = camera.Id;
        }
        /// <summary>
        /// Picks a readable text colour from the background's lightness, which is the mean of the
        /// largest and smallest RGB channels scaled to 0–1. Here min collects the largest channel
        /// and max the smallest, and the mean is the same either way. White gives (1+1)/2 = 1, so
        /// the text is black. R0 G0 B128 gives (0.502+0)/2 ≈ 0.25, so the text is white. Because of
        /// the cast, the brush must be a SolidColorBrush.
        /// </summary>
        private Brush getforecolor(System.Windows.Media.Brush b)
		{
            Brush objRet = Brushes.Black;
            System.Windows.Media.Color colsfondo;
            colsfondo = ((SolidColorBrush)b).Color;
            decimal prcr, prcg, prcb;
            prcr= Convert.ToDecimal(colsfondo.R) / 255;
            prcg= Convert.ToDecimal(colsfondo.G) / 255;
            prcb= Convert.ToDecimal(colsfondo.B) / 255;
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
            // A lightness of exactly 0.5 counts as dark, so it gets white text.
            if (((min + max) / 2) <= 0.5m)
                objRet = Brushes.White;
            return objRet;
        }
        public void SetToolTip(string tooltip)
        {
            this.ToolTip = tooltip;
        }
        public void Update()
        {
            txtTipologia.UpdateLayout();
        }
		public void SettaAssegnazione()
		{
            txtTipologia.Width = 100;
		}
        internal void RemoveBinding()
		{
            System.Windows.Data.BindingExpression myBinding = txtTipologia.GetBindingExpression(Controlli.TextBox.TextProperty);
            myBinding = null;
        }
        /// <summary>
        /// Call this after changing txtTipologia.Background, because the text colour is recomputed
        /// only here and in the constructor.
        /// </summary>
        public void UpdateForeground()
		{
            System.Windows.Media.Brush brfore = getforecolor(txtTipologia.Background);
            txtTipologia.Foreground = brfore;
        }

    }
}
