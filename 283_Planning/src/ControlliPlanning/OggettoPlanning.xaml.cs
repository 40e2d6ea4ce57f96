/*
 * Draws one booking as a coloured shape on the planning grid and turns its context-menu choices
 * into events for the hosting planning view. The constructor sizes the control from the booking's
 * occupied days. It builds a body polygon plus start and end caps, whose form depends on the
 * display mode and on whether the occupation starts at check-in or ends the night before
 * check-out. It then adds a contrast-coloured label, a tooltip and the context menu. Menu handlers
 * ask IsLockedEvent first, pause the host through TimerEvent(false) around dialogs, raise the
 * matching event and resume. Each menu opening turns the mouse position into a day offset that
 * rewrites the date-dependent items.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;
using Planning.Model;
using Controlli;
using LibreriaHotel.Model;
using MenuItem = System.Windows.Controls.MenuItem;

namespace Planning.ControlliPlanning
{
	/// <summary>
	/// Logica di interazione per OggettoPlanning.xaml
	/// </summary>
	public partial class OggettoPlanning : UserControl
	{
		/// <summary>
		/// Host callback used to pause (false) and resume (true) its timer around dialogs and move
		/// actions; it is invoked directly, so the host must assign TimerEvent before any menu
		/// action runs.
		/// </summary>
		public delegate void TimerEventHandler(bool swabilitato);
		#region Classi
		/// <summary>
		/// Tag payload for the colour item: the booking id and bridator current colour, so an unchanged
		/// pick can be ignored.
		/// </summary>
		private class DatiColore
		{
			public int IdPrenotazione { get; set; }
			public string Colore { get; set; }
		}
		#endregion
		#region Variabili
		/// <summary>
		/// A plain public delegate field rather than an event, which lets spostariga_Click read it
		/// into a local and assign it back.
		/// </summary>
		public TimerEventHandler TimerEvent;

		/// <summary>
		/// Reads through the prenotazione field, so it throws once Dispose has set that field to
		/// null.
		/// </summary>
		public int IdDettaglio { get { return prenotazione.IdDettaglio; } }

		/// <summary>
		/// Working date: compared with DataScadenza for the border colour and with the stay dates
		/// to decide whether Conto and Preconto appear.
		/// </summary>
		DateTime datalavoro;
		/// <summary>
		/// Brush parsed once from prenotazione.Colore; Resetta uses it to restore the fills that
		/// the move handlers turn transparent.
		/// </summary>
		Brush coloresfondo;
		/// <summary>
		/// Start cap. It is always created but gets points only in modes 0 and 2, so in mode 1 it
		/// stays empty and invisible.
		/// </summary>
		Polygon triangoloinizio;
		Polygon rettangolocorpo;
		/// <summary>
		/// End cap. It is assigned only in modes 0 and 2 and stays null otherwise, which is why
		/// every use is null-checked.
		/// </summary>
		Polygon triangolofine;
		/// <summary>
		/// Stays null when the body width is zero.
		/// </summary>
		Controlli.TextBlock lblprenotazione = null;
		public Model.Prenotazione prenotazione = null;
		/// <summary>
		/// Row height in pixels; the shapes use this value minus two.
		/// </summary>
		double altezzaoggetto;
		/// <summary>
		/// Pixel width of one day column. It is the unit for the body width and for the
		/// mouse-to-day conversion in calcolagiornodal.
		/// </summary>
		double larghezzaoggetto;
		/// <summary>
		/// Whole-day offset from DataInizioImpegno under the mouse, recomputed on every menu
		/// opening.
		/// </summary>
		public double Giornospostamentoprenotazione = 0;
		/// <summary>
		/// The constructor stores the menu it builds here as well as in ContextMenu;
		/// menuoriginale_Opened walks this field.
		/// </summary>
		ContextMenu menu = new ContextMenu();
		/// <summary>
		/// Opacity shared by the body and cap polygons, so grid lines behind them stay faintly
		/// visible.
		/// </summary>
		double opacita = 0.8;
		/// <summary>
		/// Set to this control when a whole-booking move starts and cleared when the move is
		/// cancelled.
		/// </summary>
		OggettoPlanning prenotazionespostata = null;
		#endregion
		#region Metodi
		/// <summary>
		/// Loads the XAML that defines grid1; the full constructor chains here so grid1 exists
		/// before any shape is added to it.
		/// </summary>
		public OggettoPlanning()
		{
			this.InitializeComponent();
		}
		public Planning.Model.Prenotazione GetPrenotazione() { return prenotazione; }

		/// <summary>
		/// tipovisualizzazione selects the geometry. 1 draws a flat rectangle with a full border
		/// and no caps. 0 draws arrow caps at check-in and check-out and square caps elsewhere. 2
		/// always draws square caps. swprenotato selects which text the label shows.
		/// </summary>
		public OggettoPlanning(Model.Prenotazione prenotazione, double altezzaoggetto, double larghezzaoggetto, int? tipovisualizzazione, double dimensionefont, DateTime datalavoro, bool swprenotato)
			: this()
		{
			this.datalavoro = datalavoro;
			// Border defaults: black, one pixel thick.
			Brush PenColor = Brushes.Black;
			int spessore = 1;
			// With a deadline set, the border becomes two pixels thick: red once the deadline is
			// before the working date, orange while the state is "Attesa Caparra", yellow
			// otherwise. Without a deadline, lime marks swNotRef bookings only under one
			// LicenzaUso value.
			if (prenotazione.DataScadenza != null)
			{
				spessore = 2;
				if (prenotazione.DataScadenza < datalavoro)
					PenColor = Brushes.Red;
				else
				{
					if (prenotazione.Stato == "Attesa Caparra")
						PenColor = Brushes.Orange;
					else
						PenColor = Brushes.Yellow;
				}
			}
			else if(Libreria.InfoGlobali.LicenzaUso == "54")
			{
				if(prenotazione.swNotRef) PenColor=Brushes.Lime;
			}
			this.prenotazione = prenotazione;
			this.altezzaoggetto = altezzaoggetto;
			this.larghezzaoggetto = larghezzaoggetto;
			VerticalAlignment = VerticalAlignment.Top;
			HorizontalAlignment = HorizontalAlignment.Left;
			String coloresfondostring = prenotazione.Colore;
			// BrushConverter accepts colour strings such as "#RRGGBB", "#AARRGGBB" or named
			// colours.
			Brush bColore = (Brush)new BrushConverter().ConvertFromString(coloresfondostring);
			coloresfondo = bColore;
			// Each cap is half a day column. TimeSpan.Days counts only whole days. Example: a
			// column of 40 and a 3-day occupation give caps of 20, a body of 120 and a control
			// Width of 160.
			double largCorpo = larghezzaoggetto / 2;
			double wdtCorpoCentrale = larghezzaoggetto * (prenotazione.DataFineImpegno.Subtract(prenotazione.DataInizioImpegno).Days);
			// An end before the start is clamped onto the start, which changes the caller's
			// booking object, and the already negative body width is halved. Example: column 40
			// and an end one day early give -40, then -20, so Width is 40 - 20 = 20.
			if (prenotazione.DataFineImpegno < prenotazione.DataInizioImpegno)
			{
				prenotazione.DataFineImpegno = prenotazione.DataInizioImpegno;
				wdtCorpoCentrale = wdtCorpoCentrale / 2;
			}
			// Shapes are drawn two pixels shorter than the row.
			double HgtCorpoCentrale = altezzaoggetto - 2;

			// Exposes the booking to any data bindings in the XAML.
			DataContext = prenotazione;
			Width = (largCorpo * 2) + wdtCorpoCentrale;
			Height = HgtCorpoCentrale;
			// These two lines are placed only in the branch where the occupation starts after
			// check-in; there the second one draws the bottom edge of the square start cap.
			Line lbordosinistra = new Line();
			lbordosinistra.Stroke = PenColor;
			lbordosinistra.StrokeThickness = spessore;
			Line lbordodestra = new Line();
			lbordodestra.Stroke = PenColor;
			lbordodestra.StrokeThickness = spessore;
			triangoloinizio = new Polygon();
			rettangolocorpo = new Polygon();

			// Mode 1: the body covers the whole control from x=2, with lines on all four sides.
			// The bottom line is 5 pixels thick, against spessore for the other sides.
			if (tipovisualizzazione == 1)
			{
				rettangolocorpo.Points.Add(new Point(2, 1));
				rettangolocorpo.Points.Add(new Point((wdtCorpoCentrale) + (largCorpo * 2) - 2, 1));
				rettangolocorpo.Points.Add(new Point((wdtCorpoCentrale) + (largCorpo * 2) - 2, HgtCorpoCentrale - 2));
				rettangolocorpo.Points.Add(new Point(2, HgtCorpoCentrale - 2));
				rettangolocorpo.Fill = coloresfondo;
				rettangolocorpo.Opacity = opacita;
				Line lbordosinistraalto = new Line();
				lbordosinistraalto.X1 = 1;
				lbordosinistraalto.X2 = 1;
				lbordosinistraalto.Y1 = HgtCorpoCentrale;
				lbordosinistraalto.Y2 = 0;
				lbordosinistraalto.Stroke = PenColor;
				lbordosinistraalto.StrokeThickness = spessore;
				Line lbordodestraalto = new Line();
				lbordodestraalto.X1 = (wdtCorpoCentrale) + (largCorpo * 2) - 1;
				lbordodestraalto.X2 = (wdtCorpoCentrale) + (largCorpo * 2) - 1;
				lbordodestraalto.Y1 = HgtCorpoCentrale;
				lbordodestraalto.Y2 = 0;
				lbordodestraalto.Stroke = PenColor;
				lbordodestraalto.StrokeThickness = spessore;
				Line lbordo_alto = new Line();
				lbordo_alto.X1 = 1;
				lbordo_alto.Y1 = 0;
				lbordo_alto.X2 = (wdtCorpoCentrale) + (largCorpo * 2) - 1;
				lbordo_alto.Y2 = 0;
				lbordo_alto.Stroke = PenColor;
				lbordo_alto.StrokeThickness = spessore;
				Line lbordo_basso = new Line();
				lbordo_basso.X1 = 1;
				lbordo_basso.Y1 = HgtCorpoCentrale + 1;
				lbordo_basso.X2 = (wdtCorpoCentrale) + (largCorpo * 2) - 1;
				lbordo_basso.Y2 = HgtCorpoCentrale + 1;
				lbordo_basso.Stroke = PenColor;
				lbordo_basso.StrokeThickness = 5;
				grid1.Children.Add(lbordo_alto);
				grid1.Children.Add(lbordo_basso);
				grid1.Children.Add(lbordosinistraalto);
				grid1.Children.Add(lbordodestraalto);
			}
			else
			{
				// Other modes: the body fills only the central span between the two caps, from
				// largCorpo to largCorpo + wdtCorpoCentrale, with a top line and a 5-pixel bottom
				// line.
				rettangolocorpo.Points.Add(new Point(largCorpo, 1));
				rettangolocorpo.Points.Add(new Point(wdtCorpoCentrale + largCorpo, 1));
				rettangolocorpo.Points.Add(new Point(wdtCorpoCentrale + largCorpo, HgtCorpoCentrale - 1));
				rettangolocorpo.Points.Add(new Point(largCorpo, HgtCorpoCentrale - 1));
				rettangolocorpo.Fill = coloresfondo;
				rettangolocorpo.Opacity = opacita;
				Line lbordo_alto = new Line();
				lbordo_alto.X1 = largCorpo;
				lbordo_alto.Y1 = 0;
				lbordo_alto.X2 = wdtCorpoCentrale + largCorpo;
				lbordo_alto.Y2 = 0;
				lbordo_alto.Stroke = PenColor;
				lbordo_alto.StrokeThickness = spessore;
				Line lbordo_basso = new Line();
				lbordo_basso.X1 = largCorpo;
				lbordo_basso.Y1 = HgtCorpoCentrale;
				lbordo_basso.X2 = wdtCorpoCentrale + largCorpo;
				lbordo_basso.Y2 = HgtCorpoCentrale;
				lbordo_basso.Stroke = PenColor;
				lbordo_basso.StrokeThickness = 5;
				grid1.Children.Add(lbordo_alto);
				grid1.Children.Add(lbordo_basso);
			}
			// Added after the border lines, so it is drawn above them in the grid.
			grid1.Children.Add(rettangolocorpo);

			Line lbordoalto = new Line();
			Line lbordobasso = new Line();
			// X coordinate where the end cap begins, just after the central body.
			double zzzzz = largCorpo + wdtCorpoCentrale;
			// Start cap. When the occupation begins on or before the check-in date, or the room is
			// closed, mode 0 draws a left-pointing arrow with its tip at mid-height and mode 2
			// draws a square. Otherwise the booking continues from an earlier day, and every mode
			// except 1 gets a square.
			if (prenotazione.DataInizioImpegno <= prenotazione.DataInizio || prenotazione.swChiusa)
			{
				switch (tipovisualizzazione)
				{
					case 0:
						Line lbordodestraalto = new Line();

						lbordodestraalto.X1 = largCorpo;
						lbordodestraalto.Y1 = 0;
						lbordodestraalto.X2 = 0;
						lbordodestraalto.Y2 = HgtCorpoCentrale / 2;
						lbordodestraalto.Stroke = PenColor;
						lbordodestraalto.StrokeThickness = spessore;
						Line lbordodestrabssso = new Line();

						lbordodestrabssso.X1 = 0;
						lbordodestrabssso.Y1 = HgtCorpoCentrale / 2;
						lbordodestrabssso.X2 = largCorpo;
						lbordodestrabssso.Y2 = HgtCorpoCentrale;
						lbordodestrabssso.Stroke = PenColor;
						lbordodestrabssso.StrokeThickness = spessore;

						triangoloinizio.Points.Add(new Point(largCorpo, 1));
						triangoloinizio.Points.Add(new Point(1, HgtCorpoCentrale / 2));
						triangoloinizio.Points.Add(new Point(largCorpo, HgtCorpoCentrale - 1));
						triangoloinizio.Opacity = opacita;
						grid1.Children.Add(triangoloinizio);
						grid1.Children.Add(lbordodestraalto);
						grid1.Children.Add(lbordodestrabssso);
						break;
					case 1:
						break;
					case 2:
						Line lbordosinistra1 = new Line();

						lbordosinistra1.X1 = 1;
						lbordosinistra1.X2 = 1;
						lbordosinistra1.Y1 = 0;
						lbordosinistra1.Y2 = HgtCorpoCentrale;
						lbordosinistra1.Stroke = PenColor;
						lbordosinistra1.StrokeThickness = spessore;
						Line lbordosinistra_alto = new Line();
						lbordosinistra_alto.X1 = 1;
						lbordosinistra_alto.X2 = largCorpo;
						lbordosinistra_alto.Y1 = 0;
						lbordosinistra_alto.Y2 = 0;
						lbordosinistra_alto.StrokeThickness = spessore;
						lbordosinistra_alto.Stroke = PenColor;
						Line lbordosinistra_basso = new Line();
						lbordosinistra_basso.X1 = 1;
						lbordosinistra_basso.Y1 = HgtCorpoCentrale;
						lbordosinistra_basso.X2 = largCorpo;
						lbordosinistra_basso.Y2 = HgtCorpoCentrale;
						lbordosinistra_basso.Stroke = PenColor;
						lbordosinistra_basso.StrokeThickness = spessore;
						grid1.Children.Add(lbordosinistra1);
						grid1.Children.Add(lbordosinistra_alto);
						grid1.Children.Add(lbordosinistra_basso);

						// Adding the polygon before its points is fine, because its
						// PointCollection notifies the polygon of each point as it is added.
						grid1.Children.Add(triangoloinizio);
						triangoloinizio.Points.Add(new Point(largCorpo, 1));
						triangoloinizio.Points.Add(new Point(largCorpo, HgtCorpoCentrale - 1));
						triangoloinizio.Points.Add(new Point(2, HgtCorpoCentrale - 1));
						triangoloinizio.Points.Add(new Point(2, 1));
						triangoloinizio.Opacity = opacita;
						break;
				}
			}
			else
			{
				if (tipovisualizzazione != 1)
				{
					lbordosinistra.X1 = 0;
					lbordosinistra.X2 = 0;
					lbordosinistra.Y1 = 0;
					lbordosinistra.Y2 = HgtCorpoCentrale;
					lbordosinistra.Stroke = PenColor;
					lbordosinistra.StrokeThickness = spessore;
					Line lbordosinistra_alto = new Line();
					lbordosinistra_alto.X1 = 0;
					lbordosinistra_alto.X2 = largCorpo;
					lbordosinistra_alto.Y1 = 0;
					lbordosinistra_alto.Y2 = 0;
					lbordosinistra_alto.StrokeThickness = spessore;
					lbordosinistra_alto.Stroke = PenColor;
					lbordodestra.X1 = 0;
					lbordodestra.Y1 = HgtCorpoCentrale;
					lbordodestra.X2 = largCorpo;
					lbordodestra.Y2 = HgtCorpoCentrale;
					lbordodestra.Stroke = PenColor;
					lbordodestra.StrokeThickness = spessore;
					grid1.Children.Add(lbordosinistra);
					grid1.Children.Add(lbordosinistra_alto);
					grid1.Children.Add(lbordodestra);

					grid1.Children.Add(triangoloinizio);
					triangoloinizio.Points.Add(new Point(largCorpo, 1));
					triangoloinizio.Points.Add(new Point(largCorpo, HgtCorpoCentrale - 1));
					triangoloinizio.Points.Add(new Point(1, HgtCorpoCentrale - 1));
					triangoloinizio.Points.Add(new Point(1, 1));
					triangoloinizio.Opacity = opacita;
				}
			}
			// Fill is set once here for whichever start-cap form was built; in mode 1 the polygon
			// has no points, so nothing shows.
			triangoloinizio.Fill = coloresfondo;
			// End cap. The arrow appears when the occupation reaches the night before check-out,
			// or when the room is closed. Example: with check-out on the 10th, a DataFineImpegno
			// of the 9th satisfies the test, while the 8th gets a square cap.
			if ((prenotazione.DataFineImpegno >= prenotazione.DataFine.AddDays(-1)) || prenotazione.swChiusa)
			{
				switch (tipovisualizzazione)
				{
					case 0:
						Line lbordosinistra2 = new Line();

						lbordosinistra2.X1 = zzzzz;
						lbordosinistra2.Y1 = 0;
						lbordosinistra2.X2 = zzzzz + largCorpo;
						lbordosinistra2.Y2 = (HgtCorpoCentrale / 2);
						lbordosinistra2.Stroke = PenColor;
						lbordosinistra2.StrokeThickness = spessore;
						Line lbordosinistra2_basso = new Line();

						lbordosinistra2_basso.X1 = zzzzz + largCorpo;
						lbordosinistra2_basso.Y1 = (HgtCorpoCentrale / 2);
						lbordosinistra2_basso.X2 = zzzzz;
						lbordosinistra2_basso.Y2 = HgtCorpoCentrale;
						lbordosinistra2_basso.Stroke = PenColor;
						lbordosinistra2_basso.StrokeThickness = spessore;

						triangolofine = new Polygon();
						triangolofine.Opacity = opacita;
						triangolofine.Points.Add(new Point(zzzzz, 1));
						triangolofine.Points.Add(new Point(zzzzz + largCorpo - 1, (HgtCorpoCentrale / 2)));
						triangolofine.Points.Add(new Point(zzzzz, HgtCorpoCentrale - 1));
						triangolofine.Fill = coloresfondo;
						triangolofine.Opacity = opacita;
						grid1.Children.Add(lbordosinistra2);
						grid1.Children.Add(lbordosinistra2_basso);
						grid1.Children.Add(triangolofine);
						break;
					case 1:
						break;
					case 2:
						Line lbordodestra1 = new Line();

						lbordodestra1.X1 = zzzzz + largCorpo - 1;
						lbordodestra1.X2 = zzzzz + largCorpo - 1;
						lbordodestra1.Y1 = 0;
						lbordodestra1.Y2 = HgtCorpoCentrale;
						lbordodestra1.Stroke = PenColor;
						lbordodestra1.StrokeThickness = spessore;

						Line lbordodestra_alto = new Line();
						lbordodestra_alto.X1 = zzzzz;
						lbordodestra_alto.X2 = zzzzz + largCorpo - 1;
						lbordodestra_alto.Y1 = 0;
						lbordodestra_alto.Y2 = 0;
						lbordodestra_alto.StrokeThickness = spessore;
						lbordodestra_alto.Stroke = PenColor;

						Line lbordodestra_basso = new Line();
						lbordodestra_basso.X1 = zzzzz;
						lbordodestra_basso.X2 = zzzzz + largCorpo - 1;
						lbordodestra_basso.Y1 = HgtCorpoCentrale;
						lbordodestra_basso.Y2 = HgtCorpoCentrale;
						lbordodestra_basso.Stroke = PenColor;
						lbordodestra_basso.StrokeThickness = spessore;

						grid1.Children.Add(lbordodestra1);
						grid1.Children.Add(lbordodestra_alto);
						grid1.Children.Add(lbordodestra_basso);

						triangolofine = new Polygon();
						triangolofine.Fill = coloresfondo;
						triangolofine.Points.Add(new Point(zzzzz + largCorpo - 2, 1));
						triangolofine.Points.Add(new Point(zzzzz + largCorpo - 2, HgtCorpoCentrale - 1));
						triangolofine.Points.Add(new Point(zzzzz, HgtCorpoCentrale - 1));
						triangolofine.Points.Add(new Point(zzzzz, 1));
						grid1.Children.Add(triangolofine);
						break;
				}
			}
			else
			{
				if (tipovisualizzazione != 1)
				{
					lbordoalto.X1 = zzzzz;
					lbordoalto.X2 = zzzzz + largCorpo - 1;
					lbordoalto.Y1 = 0;
					lbordoalto.Y2 = 0;
					lbordoalto.Stroke = PenColor;
					lbordoalto.StrokeThickness = spessore;

					Line lbordodestra1 = new Line();

					lbordodestra1.X1 = zzzzz + largCorpo - 1;
					lbordodestra1.X2 = zzzzz + largCorpo - 1;
					lbordodestra1.Y1 = 0;
					lbordodestra1.Y2 = HgtCorpoCentrale;
					lbordodestra1.Stroke = PenColor;
					lbordodestra1.StrokeThickness = spessore;

					lbordobasso.X1 = zzzzz;
					lbordobasso.X2 = zzzzz + largCorpo - 1;
					lbordobasso.Y1 = HgtCorpoCentrale;
					lbordobasso.Y2 = HgtCorpoCentrale;
					lbordobasso.Stroke = PenColor;
					lbordobasso.StrokeThickness = spessore;

					grid1.Children.Add(lbordodestra1);
					grid1.Children.Add(lbordoalto);
					grid1.Children.Add(lbordobasso);

					triangolofine = new Polygon();
					triangolofine.Points.Add(new Point(zzzzz + largCorpo - 2, 1));
					triangolofine.Points.Add(new Point(zzzzz + largCorpo - 2, HgtCorpoCentrale - 1));
					triangolofine.Points.Add(new Point(zzzzz, HgtCorpoCentrale - 1));
					triangolofine.Points.Add(new Point(zzzzz, 1));
					triangolofine.Fill = coloresfondo;
					triangolofine.Opacity = opacita;
					grid1.Children.Add(triangolofine);
				}
			}

			// The label exists only for a non-zero body. A negative width from the clamping above
			// still gets a label, but with no explicit Width.
			if (wdtCorpoCentrale != 0)
			{
				lblprenotazione = new Controlli.TextBlock();
				grid1.Children.Add(lblprenotazione);
				// Picks the text colour from the HSL lightness (max + min) / 2 of the fill's
				// normalised channels: 0.5 or less gives white text, more gives black. Example:
				// #FF0000 gives (1 + 0) / 2 = 0.5, so white; #C0C0C0 gives about 0.75, so black.
				Color c = ((SolidColorBrush)rettangolocorpo.Fill).Color;
				decimal varRed = (decimal)c.R / 255;
				decimal varGreen = (decimal)c.G / 255;
				decimal varBlue = (decimal)c.B / 255;
				decimal varMax = varRed;
				decimal varMin = varRed;
				if (varGreen > varMax)
					varMax = varGreen;
				if (varBlue > varMax)
					varMax = varBlue;
				if (varGreen < varMin)
					varMin = varGreen;
				if (varBlue < varMin)
					varMin = varBlue;
				lblprenotazione.Foreground = (varMax + varMin) / 2 <= 0.5m ? Brushes.White : Brushes.Black;
				lblprenotazione.FontSize = dimensionefont;
				// With swprenotato, Prenotato is shown when it is non-empty and Descrizione
				// otherwise.
				if (swprenotato)
					lblprenotazione.Text = !string.IsNullOrEmpty(prenotazione.Prenotato) ? prenotazione.Prenotato : prenotazione.Descrizione;
				else
					lblprenotazione.Text = prenotazione.Descrizione;
				// In modes other than 1 the label starts after the start cap; in mode 1 it is
				// shifted left by half a column.
				if (tipovisualizzazione != 1)
					lblprenotazione.Margin = new Thickness(largCorpo, 0, 0, 0);
				else
					lblprenotazione.Margin = new Thickness(-largCorpo, 0, 0, 0);
				if (wdtCorpoCentrale > 0)
					lblprenotazione.Width = wdtCorpoCentrale;
			}
			// A null Stato leaves the tooltip empty. A Stato containing "CHIUSA" in any letter
			// case shows only the closure reason.
			ToolTip contenuto = new ToolTip();
			if (prenotazione.Stato != null)
			{
				if (!prenotazione.Stato.ToUpper().Contains("CHIUSA"))
				{
					contenuto.Content = prenotazione.CodiceRisorsa + " - " + prenotazione.Descrizione + Environment.NewLine + prenotazione.DataInizio.Date.ToString("dd/MM/yyyy") + "-" + prenotazione.DataFine.Date.ToString("dd/MM/yyyy");

					if (!string.IsNullOrEmpty(prenotazione.OraArrivo))
						contenuto.Content += " Ora arrivo " + prenotazione.OraArrivo;
					if (!string.IsNullOrEmpty(prenotazione.OraPartenza))
						contenuto.Content += " Ora partenza " + prenotazione.OraPartenza;
					contenuto.Content = contenuto.Content + Environment.NewLine + "Data Prenotazione : " + prenotazione.DataInserimento.ToString("dd/MM/yyyy") + "   Nr. " + prenotazione.Progressivo;
					if (!string.IsNullOrEmpty(prenotazione.Agenzia))
						contenuto.Content += Environment.NewLine + "Agenzia : " + prenotazione.Agenzia;
					contenuto.Content += Environment.NewLine + "Arrangiamento : " + prenotazione.Arrangiamento;
					contenuto.Content += Environment.NewLine + "N. Ospiti : " + prenotazione.Ospiti.ToString();
					if (!string.IsNullOrEmpty(prenotazione.NoteRicevimento))
						contenuto.Content += Environment.NewLine + "Note : " + prenotazione.NoteRicevimento;
					contenuto.Content += Environment.NewLine + "Stato : " + prenotazione.Stato;
					// The occupation line appears only when the occupation differs from the stay.
					// Its end is printed one day later, so it reads as a departure date like
					// DataFine. Example: a stay from the 1st to the 5th with occupation from the
					// 2nd to the 3rd prints "dal 02-04".
					if ((prenotazione.DataFineImpegno != prenotazione.DataFine.AddDays(-1))
						|| (prenotazione.DataInizioImpegno != prenotazione.DataInizio))
					{
						contenuto.Content = contenuto.Content + Environment.NewLine + "Impegno risorsa dal " + prenotazione.DataInizioImpegno.Date.ToString("dd/MM/yyyy") + "-" + prenotazione.DataFineImpegno.AddDays(1).Date.ToString("dd/MM/yyyy");

					}
					contenuto.Content = contenuto.Content + Environment.NewLine + "Tipologia vendita " + prenotazione.TipologiaVendita + " Tipologia assegnata " + prenotazione.TipologiaAssegnata;
					contenuto.Content = contenuto.Content + Environment.NewLine + "Dettaglio " + prenotazione.DescrizioneDettaglio;
					if (!string.IsNullOrEmpty(prenotazione.PreparazioneCamera))
						contenuto.Content += Environment.NewLine + "Preparazione Camera : " + prenotazione.PreparazioneCamera;
					if (prenotazione.ListaAttivita != null && prenotazione.ListaAttivita.Count() != 0)
					{
						contenuto.Content += Environment.NewLine + "Attività: ";
						foreach (Prenotazioniattivita item in prenotazione.ListaAttivita)
						{
							// Keeps the first five characters of the time's string form; a shorter
							// string makes Substring throw.
							contenuto.Content += Environment.NewLine + item.Data.ToShortDateString() + " " + item.Ora.ToString().Substring(0, 5) + " " + item.Descrizione;
						}
					}
					// The average price line is added only under one LicenzaUso value.
					if (Libreria.InfoGlobali.LicenzaUso == "1062")
					{
						contenuto.Content += Environment.NewLine + "Prezzo medio : " + prenotazione.PrezzoMedio.ToString();
					}
				}
				else
					contenuto.Content = "Camera chiusa" + Environment.NewLine + "Motivo chiusura : " + prenotazione.MotivoChiusura;

			}
			ToolTip = contenuto;
			// The menu is built once, here. Bridator date-dependent entries are refreshed in
			// menuoriginale_Opened.
			menu = MenuOriginale();
			this.ContextMenu = menu;
		}
		#region override
		/// <summary>
		/// Ends the move in progress by forgetting the moved control.
		/// </summary>
		private void OggettoPlanning_AnnullatoSpostamento(object sender, PrenotazioneEventArgs e)
		{
			prenotazionespostata = null;
		}
		private void OggettoPlanning_PrenotazioneRimossa(object sender, PrenotazioneEventArgs e)
		{
		}
		/// <summary>
		/// Marks this control as the one being moved as a whole.
		/// </summary>
		private void OggettoPlanning_SpostaTuttaPrentoazione(object sender, PrenotazioneEventArgs e)
		{
			prenotazionespostata = this;
		}
		#endregion override
		#region private
		/// <summary>
		/// Raised by vaiaprenotazione with the menu item as sender.
		/// </summary>
		public delegate void PrenotazioneEventHandler(object sender, PrenotazioneEventArgs args);
		public event PrenotazioneEventHandler PrenotazioneEvent;
		public delegate void StoricoEventHandler(int idprenotazione);
		/// <summary>
		/// Starts with a no-op subscriber, so StoricoPrenotazione can raise it even when the host
		/// never subscribes. SpostaRigaEvent works the same way; every other event here is invoked
		/// directly and needs a subscriber.
		/// </summary>
		public event StoricoEventHandler StoricoEvent=new StoricoEventHandler((b)=>
		{
	
		});

		/// <summary>
		/// When the occupation starts after check-in, the move becomes a move from
		/// DataInizioImpegno and is handed to SpostaPrenotazioneDal, which pauses and resumes the
		/// timer itself. Otherwise the shapes turn transparent with a black label, so the booking
		/// looks hollow while the host moves it, and the whole-booking event is raised. The sender
		/// must be a MenuItem.
		/// </summary>
		void SpostaPrenotazione(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			TimerEvent(false);
			if (prenotazione.DataInizioImpegno > prenotazione.DataInizio)
			{
				MenuItem mnu = sender as MenuItem;
				mnu.Tag = prenotazione.DataInizioImpegno;
				SpostaPrenotazioneDal(sender, e);
			}
			else
			{
				if (triangolofine != null) triangolofine.Fill = Brushes.Transparent;
				triangoloinizio.Fill = Brushes.Transparent;
				rettangolocorpo.Fill = Brushes.Transparent;
				if (lblprenotazione != null) lblprenotazione.Foreground = Brushes.Black;
				SpostaTuttaPrentoazioneEvent(this, new PrenotazioneEventArgs() { Prenotazione = this.prenotazione, Oggetto = this });
			}
			TimerEvent(true);
		}

		private void OggettoPlanning_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
		}
		/// <summary>
		/// Asks the host through IsLockedEvent, keyed by the booking Id; true aborts each guarded
		/// action before any dialog opens.
		/// </summary>
		private bool islocked()
		{
			return IsLockedEvent(prenotazione.Id);
		}
		/// <summary>
		/// Item order: description, room, separator, then the booking actions (skipped for closed
		/// rooms), then "Sposta riga", which is always added. Date-dependent headers use the
		/// current Giornospostamentoprenotazione and are rewritten by menuoriginale_Opened at each
		/// opening.
		/// </summary>
		private ContextMenu MenuOriginale()
		{
			ContextMenu menu = new ContextMenu();
			#region intestazione
			menu.Items.Add(new MenuItem() { Header = prenotazione.Descrizione });
			menu.Items.Add(new MenuItem() { Header = "Camera " + prenotazione.CodiceRisorsa });
			menu.Items.Add(new Separator());
			#endregion

			// A closed room gets no booking actions; menuoriginale_Opened adds a reopen item for
			// it instead.
			if (!prenotazione.swChiusa)
			{
				menu.Items.Add(getMenuItem(TipiMenuItem.Prenotazione));
				// Addebiti appears only while incasa is non-zero.
				if (prenotazione.incasa != 0)
					menu.Items.Add(getMenuItem(TipiMenuItem.Addebiti));
				// Preconto appears while the working date falls within the stay and incasa is
				// non-zero; Conto appears only on the departure day. Example: for a stay from the
				// 3rd to the 6th, working date 4th gives Preconto only, and 6th gives both.
				if (prenotazione.DataInizio <= datalavoro && prenotazione.DataFine >= datalavoro && prenotazione.incasa != 0)
				{
					if (prenotazione.DataFine == datalavoro)
						menu.Items.Add(getMenuItem(TipiMenuItem.Conto));
					menu.Items.Add(getMenuItem(TipiMenuItem.Preconto));
				}
				MenuItem cancella = new MenuItem();
				cancella.Header = "Cancella";
				// CancellaPrenotazione reads this back with a cast to int.
				cancella.Tag = prenotazione.Id;
				menu.Items.Add(cancella);
				cancella.Click += new RoutedEventHandler(CancellaPrenotazione);
				// Bookings whose swBloccata is true get none of the move items; a second check
				// further down also removes the room-change items.
				if (prenotazione.swBloccata != true)
				{
					// The whole-booking move is offered only when the occupation starts at or
					// before check-in.
					if (prenotazione.DataInizioImpegno <= prenotazione.DataInizio)
					{
						MenuItem sposta = new MenuItem();
						sposta.Header = "Sposta";
						sposta.Click += new RoutedEventHandler(SpostaPrenotazione);
						menu.Items.Add(sposta);
					}
					// Moving from a chosen day needs an occupation of at least one whole day.
					if (prenotazione.DataFineImpegno.Subtract(prenotazione.DataInizioImpegno).Days >= 1)
					{
						MenuItem spostadal = new MenuItem();
						// Giornospostamentoprenotazione is the day offset under the mouse. At
						// build time it is still bridator last value. The header and Tag are rewritten
						// on every opening.
						spostadal.Header = "Sposta dal " + prenotazione.DataInizioImpegno.AddDays(Giornospostamentoprenotazione).ToString("dd/MM/yyyy");
						DateTime dalgiorno = prenotazione.DataInizioImpegno.AddDays(Giornospostamentoprenotazione);
						spostadal.Tag = dalgiorno;
						spostadal.Click += new RoutedEventHandler(SpostaPrenotazioneDal);
						menu.Items.Add(spostadal);
					}
				}
				MenuItem cambiocolore = new MenuItem();
				cambiocolore.Header = "Cambio colore";
				// Carries the current colour, so CambioColore can ignore a pick that changes
				// nothing.
				cambiocolore.Tag = new DatiColore { IdPrenotazione = prenotazione.Id, Colore = prenotazione.Colore };
				cambiocolore.Click += new RoutedEventHandler(CambioColore);
				menu.Items.Add(cambiocolore);
				// "Modifica Permanenza" is hidden under one LicenzaUso value.
				if (Libreria.InfoGlobali.LicenzaUso != "787")
				{
					MenuItem cpre = new MenuItem();
					cpre.Header = "Modifica Permanenza";
					cpre.Click += new RoutedEventHandler(CambiaPermanenza);
					menu.Items.Add(cpre);
				}
				if (prenotazione.swBloccata != true)
				{
					MenuItem cambiocamera = new MenuItem();
					cambiocamera.Header = "Cambio Camera";
					cambiocamera.Click += new RoutedEventHandler(cambiocamera_Click);
					menu.Items.Add(cambiocamera);
					if (prenotazione.DataFineImpegno.Subtract(prenotazione.DataInizioImpegno).Days >= 1)
					{
						MenuItem cambioCameraDa = new MenuItem();
						cambioCameraDa.Header = "Cambio camera dal " + prenotazione.DataInizioImpegno.AddDays(Giornospostamentoprenotazione).ToString("dd/MM/yyyy");
						DateTime dalgiorno = prenotazione.DataInizioImpegno.AddDays(Giornospostamentoprenotazione);
						cambioCameraDa.Tag = dalgiorno;
						cambioCameraDa.Click += new RoutedEventHandler(cambioCameraDal);
						menu.Items.Add(cambioCameraDa);
					}
					MenuItem inversionecamera = new MenuItem();
					inversionecamera.Header = "Inverti Camera";
					// Only the Tag of this item is refreshed at each opening; its header never
					// shows a date.
					inversionecamera.Tag = prenotazione.DataInizioImpegno.AddDays(Giornospostamentoprenotazione);
					inversionecamera.Click += new RoutedEventHandler(inversionecamera_Click);
					menu.Items.Add(inversionecamera);
				}
				// "Accorpa" appears only under one LicenzaUso value.
				if (Libreria.InfoGlobali.LicenzaUso == "1062")
				{
					MenuItem miaccorpa = new MenuItem();
					miaccorpa.Header = "Accorpa";
					miaccorpa.Click += new RoutedEventHandler(AccorpaPrenotazione);
					menu.Items.Add(miaccorpa);
				}
				MenuItem storico = new MenuItem();
				storico.Header = "Storico Prenotazione";
				storico.Click += new RoutedEventHandler(StoricoPrenotazione);
				menu.Items.Add(storico);
			}

			MenuItem spostariga = new MenuItem();
			spostariga.Header = "Sposta riga";
			spostariga.Click += new RoutedEventHandler(spostariga_Click);
			menu.Items.Add(spostariga);

			// Each opening recomputes the day under the mouse and refreshes the dated items.
			menu.Opened += new RoutedEventHandler(menuoriginale_Opened);
			return menu;
		}

		/// <summary>
		/// Passes IdPrenotazione, which is a different member from the Id used by the lock check
		/// and by Cancella.
		/// </summary>
		private void StoricoPrenotazione(object sender, RoutedEventArgs e)
		{
			StoricoEvent(this.prenotazione.IdPrenotazione);
		}
		/// <summary>
		/// The Tag holds the reopen date set in menuoriginale_Opened; IdRisorsa is passed as the
		/// delegate's second argument.
		/// </summary>
		void riapertura_Click(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			DateTime? datariapertura = ((MenuItem)sender).Tag as DateTime?;
			RiaperturaEvent(this, this.prenotazione.IdRisorsa, datariapertura.Value);
		}

		/// <summary>
		/// Asks for the destination room in an InputBox and raises CambioCameraEvent with the whole
		/// booking and the typed text.
		/// </summary>
		void cambiocamera_Click(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			TimerEvent(false);
			InputBox listino = new InputBox("Camera di destinazione", 20);
			listino.ShowDialog();
			if (listino.DialogResult == false)
				return;
			if (listino.ValoreStringa == null)
				return;
			CambioCameraEvent(this, this.prenotazione, listino.ValoreStringa);
			TimerEvent(true);
		}
		/// <summary>
		/// Keeps the TimerEvent delegate in a local and assigns it back before resuming. Only a
		/// dialog result of true raises SpostaRigaEvent, with the resource, the chosen date range
		/// and the destination room.
		/// </summary>
		void spostariga_Click(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			TimerEvent(false);
			TimerEventHandler timerevent = TimerEvent;
			WPFSpostaRiga sr = new WPFSpostaRiga(prenotazione.CodiceRisorsa, prenotazione.DataInizioImpegno);
			sr.ShowDialog();
			if (sr.DialogResult.HasValue && sr.DialogResult.Value == true)
				SpostaRigaEvent(this, this.prenotazione.IdRisorsa, sr.DataInizio, sr.DataFine, sr.CameraDestinazione);
			TimerEvent = timerevent;
			TimerEvent(true);
		}
		/// <summary>
		/// The date passed is the Tag written by menuoriginale_Opened, so it is the day under the
		/// mouse at the last opening.
		/// </summary>
		void inversionecamera_Click(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			TimerEvent(false);
			MenuItem menu = sender as MenuItem;
			InputBox listino = new InputBox("Camera di destinazione", 20);
			listino.ShowDialog();
			if (listino.DialogResult == false)
				return;
			if (listino.ValoreStringa == null)
				return;
			InversioneCameraEvent(menu.Tag as DateTime?, prenotazione, listino.ValoreStringa);
			TimerEvent(true);
		}
		/// <summary>
		/// Builds a partial booking that runs from the chosen day to the end of the occupation,
		/// with DataFine equal to DataFineImpegno, and sends it with the typed room. Example: an
		/// occupation from the 1st to the 5th with the 3rd chosen gives 3rd to 5th.
		/// </summary>
		void cambioCameraDal(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			TimerEvent(false);
			MenuItem menu = sender as MenuItem;
			DateTime datacambia = (menu.Tag as DateTime?).Value;

			InputBox listino = new InputBox("Camera di destinazione", 20);
			listino.ShowDialog();
			if (listino.ValoreStringa == null)
				return;
			Model.Prenotazione pren = new Model.Prenotazione
			{
				Colore = prenotazione.Colore,
				DataFineImpegno = prenotazione.DataFineImpegno,
				DataFine = prenotazione.DataFineImpegno,
				DataInizio = datacambia,
				DataInizioImpegno = datacambia,
				Descrizione = prenotazione.Descrizione,
				Id = prenotazione.Id,
				IdRisorsa = prenotazione.IdRisorsa,
				IdDettaglio=prenotazione.IdDettaglio
			};
			CambioCameraDalEvent(this, new PrenotazioneEventArgs() { Prenotazione = pren, Oggetto = this }, listino.ValoreStringa);
			TimerEvent(true);
		}
		/// <summary>
		/// WPFCambioColore returns the picked colour string, or null; the event is raised only for
		/// a non-null pick that differs from the stored colour. This handler does not pause the
		/// timer.
		/// </summary>
		void CambioColore(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			MenuItem menu = sender as MenuItem;
			DatiColore dc = menu.Tag as DatiColore;
			WPFCambioColore pdc = new WPFCambioColore(dc.Colore);
			string colore = pdc.ShowDialog();

			if (colore != null && colore != dc.Colore)
				CambiaColoreEvent(this, dc.IdPrenotazione, colore);
		}

		/// <summary>
		/// The Tag date comes from the menu refresh or from SpostaPrenotazione. The shapes are
		/// faded, and a partial booking is sent that runs from that date to the end of the
		/// occupation, with DataFine equal to DataFineImpegno.
		/// </summary>
		void SpostaPrenotazioneDal(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			TimerEvent(false);
			MenuItem menu = sender as MenuItem;
			DateTime datanuova = (menu.Tag as DateTime?).Value;
			if (triangolofine != null) triangolofine.Fill = Brushes.Transparent;
			if (triangoloinizio != null) triangoloinizio.Fill = Brushes.Transparent;
			if (rettangolocorpo != null) rettangolocorpo.Fill = Brushes.Transparent;
			if (lblprenotazione != null) lblprenotazione.Foreground = Brushes.Black;
			Model.Prenotazione pren = new Model.Prenotazione()
			{
				Colore = prenotazione.Colore,
				DataFineImpegno = prenotazione.DataFineImpegno,
				DataFine = prenotazione.DataFineImpegno,
				DataInizio = datanuova,
				DataInizioImpegno = datanuova,
				Descrizione = prenotazione.Descrizione,
				Id = prenotazione.Id,
				IdRisorsa = prenotazione.IdRisorsa
			};
			SpostaPrentoazioneDalEvent(this, new PrenotazioneEventArgs() { Prenotazione = pren, Oggetto = this });
			TimerEvent(true);
		}
		/// <summary>
		/// The Tag holds the booking Id, set in MenuOriginale.
		/// </summary>
		void CancellaPrenotazione(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			MenuItem menu = sender as MenuItem;
			int idprenotazione = (int)menu.Tag;
			CancellaPrenotazioneEvent(this, idprenotazione);
		}
		/// <summary>
		/// Hands the whole booking and this control to the host, which drives the stay change;
		/// MenuPermanenza offers the cancel item for it.
		/// </summary>
		void CambiaPermanenza(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			CambiaPermanenzaEvent(this, new PrenotazioneEventArgs() { Oggetto = this, Prenotazione = this.prenotazione });
		}
		void AccorpaPrenotazione(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			AccorpaPrenotazioneEvent(this, prenotazione.IdPrenotazione);
		}
		/// <summary>
		/// Example: with a column of 40, a right click at x = 85 gives offset 2. The dated items
		/// then read DataInizioImpegno + 2 days, and their Tag is that many days past
		/// DataInizioImpegno, or past DataInizio when the occupation starts on or before check-in.
		/// Items are disabled at offset 0 or when the date equals DataFine.
		/// </summary>
		void menuoriginale_Opened(object sender, RoutedEventArgs e)
		{
			Giornospostamentoprenotazione = calcolagiornodal();

			if (!prenotazione.swChiusa)
			{
				MenuItem trovato = null;
				foreach (object item in menu.Items)
				{
					MenuItem mi = item as MenuItem;
					// Only items with a DateTime Tag are dated: "Sposta dal", "Cambio camera dal"
					// and "Inverti Camera"; the last gets only its Tag refreshed.
					if (mi != null && (mi.Tag as DateTime?).HasValue)
					{
						trovato = mi;
						if (!trovato.Header.ToString().ToLower().Contains("inverti"))
						{
							// Matching on "posta" lets a header that was already rewritten still
							// match. The underscore in "S_posta" makes 'p' the access key.
							if (trovato.Header.ToString().Contains("posta"))
								trovato.Header = "S_posta dal " + prenotazione.DataInizioImpegno.AddDays(Giornospostamentoprenotazione).ToString("dd/MM/yyyy");
							else
								trovato.Header = "Cambio camera dal " + prenotazione.DataInizioImpegno.AddDays(Giornospostamentoprenotazione).ToString("dd/MM/yyyy");
							if (prenotazione.DataInizioImpegno > prenotazione.DataInizio)
								trovato.Tag = prenotazione.DataInizioImpegno.AddDays(Giornospostamentoprenotazione);
							else
								trovato.Tag = prenotazione.DataInizio.AddDays(Giornospostamentoprenotazione);
							if (prenotazione.DataInizioImpegno.AddDays(Giornospostamentoprenotazione) == prenotazione.DataFine || Giornospostamentoprenotazione == 0)
								trovato.IsEnabled = false;
							else trovato.IsEnabled = true;
						}
						else
							trovato.Tag = prenotazione.DataInizioImpegno.AddDays(Giornospostamentoprenotazione);
					}
					// Items from getMenuItem carry PrenotazioneEventArgs, whose Data is moved to
					// the day under the mouse.
					if (mi != null)
					{
						PrenotazioneEventArgs pre = mi.Tag as PrenotazioneEventArgs;
						if (pre != null)
							pre.Data = prenotazione.DataInizioImpegno.AddDays(Giornospostamentoprenotazione);
					}
				}
			}
			else
			{
				// For a closed room the reopen item is built here, with the date under the mouse
				// as its header and Tag.
				MenuItem riapertura = getMenuItem(TipiMenuItem.Riapertura);
				DateTime datariapertura = prenotazione.DataInizioImpegno.AddDays(Giornospostamentoprenotazione);
				riapertura.Header = "Riapri dal " + datariapertura.ToString("dd/MM/yyyy");
				riapertura.Tag = datariapertura;
				riapertura.Click += new RoutedEventHandler(riapertura_Click);
				menu.Items.Add(riapertura);
			}

		}
		/// <summary>
		/// Mouse X relative to this control, divided by the column width and rounded. Math.Round
		/// rounds halves to even, so 2.5 gives 2. Example: x = 10 with a column of 40 gives 0.25,
		/// which is 0, inside the start cap.
		/// </summary>
		private double calcolagiornodal()
		{
			Point punto = Mouse.GetPosition(this);
			double giorni = Math.Round(punto.X / larghezzaoggetto, 0);
			return giorni;
		}
		/// <summary>
		/// Cancel-only menu for the host to show while a move is in progress; "_Annulla" raises
		/// AnnullaSpostamentoEvent with empty arguments.
		/// </summary>
		public ContextMenu MenuInMovimento()
		{
			ContextMenu menu = new ContextMenu();
			MenuItem item = new MenuItem();
			item.Header = "_Annulla";
			item.Click += new RoutedEventHandler(item_Click);
			menu.Items.Add(item);
			return menu;
		}
		/// <summary>
		/// Same as MenuInMovimento, but for a stay change; here the sender passed on is the menu
		/// item, not this control.
		/// </summary>
		public ContextMenu MenuPermanenza()
		{
			ContextMenu menu = new ContextMenu();
			MenuItem item = new MenuItem();
			item.Header = "_Annulla";
			item.Click += new RoutedEventHandler(AnnullaCambioPermanenzaClick);
			menu.Items.Add(item);
			return menu;
		}
		void AnnullaCambioPermanenzaClick(object sender, RoutedEventArgs e)
		{
			AnnullaCambioPermanenzaEvent(sender, new PrenotazioneEventArgs());
		}
		void item_Click(object sender, RoutedEventArgs e)
		{
			AnnullaSpostamentoEvent(this, new PrenotazioneEventArgs());
		}
		#endregion private

		#endregion Metodi

		/// <summary>
		/// Restores fills and opacity after a move has faded the shapes, adds a fresh label, picks
		/// its text colour from the body fill as the constructor does, and assigns a newly built
		/// context menu.
		/// </summary>
		internal void Resetta()
		{
			triangoloinizio.Fill = coloresfondo;
			triangoloinizio.Opacity = opacita;
			rettangolocorpo.Fill = coloresfondo;
			rettangolocorpo.Opacity = opacita;
			if (triangolofine != null)
			{
				triangolofine.Fill = coloresfondo;
				triangolofine.Opacity = opacita;
			}
			lblprenotazione = new Controlli.TextBlock();
			grid1.Children.Add(lblprenotazione);
			if (rettangolocorpo.Width != 0)
			{
				Color c = ((SolidColorBrush)rettangolocorpo.Fill).Color;
				decimal varRed = (decimal)c.R / 255;
				decimal varGreen = (decimal)c.G / 255;
				decimal varBlue = (decimal)c.B / 255;
				decimal varMax = varRed;
				decimal varMin = varRed;
				if (varGreen > varMax)
					varMax = varGreen;
				if (varBlue > varMax)
					varMax = varBlue;
				if (varGreen < varMin)
					varMin = varGreen;
				if (varBlue < varMin)
					varMin = varBlue;
				lblprenotazione.Foreground = (varMax + varMin) / 2 < 0.5m ? Brushes.White : Brushes.Black;
			}
			this.ContextMenu = MenuOriginale();
		}

		#region menu

		/// <summary>
		/// Every item built here carries a PrenotazioneEventArgs Tag for bridator click handler and for
		/// the refresh in menuoriginale_Opened. Ausilio and Riapertura get no click handler here.
		/// Riapertura is wired by the caller.
		/// </summary>
		MenuItem getMenuItem(TipiMenuItem tipo)
		{
			MenuItem mi = new MenuItem();
			mi.Tag = new PrenotazioneEventArgs { Prenotazione = prenotazione };
			switch (tipo)
			{
				case TipiMenuItem.Preconto:
					mi.Header = "Preconto";
					mi.Click += new RoutedEventHandler(preconto);
					break;
				case TipiMenuItem.Conto:
					mi.Header = "Conto";
					mi.Click += new RoutedEventHandler(conto);
					break;
				case TipiMenuItem.Addebiti:
					mi.Header = "Addebiti";
					mi.Click += new RoutedEventHandler(addebiti);
					break;

				case TipiMenuItem.Prenotazione:
					mi.Header = "Prenotazione";
					mi.Click += new RoutedEventHandler(vaiaprenotazione);

					break;
				case TipiMenuItem.Ausilio:
					mi.Header = "Ausilio";
					break;
				case TipiMenuItem.Riapertura:
					mi.Header = "Riapertura";
					break;
			}
			return mi;
		}


		public delegate void PreContoEventHandler(object sender, PrenotazioneEventArgs args);
		public event PreContoEventHandler PreContoEvent;
		/// <summary>
		/// Preconto and Addebiti are raised without the lock check used by Prenotazione and Conto.
		/// The arguments are the PrenotazioneEventArgs stored in the item's Tag.
		/// </summary>
		void preconto(object sender, RoutedEventArgs e)
		{
			MenuItem mnu = sender as MenuItem;
			PrenotazioneEventArgs prenotazione = mnu.Tag as PrenotazioneEventArgs;
			PreContoEvent(mnu, prenotazione);
		}
		void vaiaprenotazione(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			MenuItem mnu = sender as MenuItem;
			PrenotazioneEventArgs prenotazione = mnu.Tag as PrenotazioneEventArgs;
			PrenotazioneEvent(mnu, prenotazione);
		}
		public delegate void AddebitiPrenontazioneEventHandler(object sender, PrenotazioneEventArgs args);
		public event AddebitiPrenontazioneEventHandler AddebitiPrenontazioneEvent;
		void addebiti(object sender, RoutedEventArgs e)
		{

			MenuItem mnu = sender as MenuItem;
			PrenotazioneEventArgs prenotazione = mnu.Tag as PrenotazioneEventArgs;
			AddebitiPrenontazioneEvent(mnu, prenotazione);
		}
		public delegate void ContoEventHandler(object sender, PrenotazioneEventArgs args);
		public event ContoEventHandler ContoEvent;
		void conto(object sender, RoutedEventArgs e)
		{
			if (islocked()) return;
			MenuItem mnu = sender as MenuItem;
			PrenotazioneEventArgs prenotazione = mnu.Tag as PrenotazioneEventArgs;
			ContoEvent(mnu, prenotazione);
		}


		#endregion

		#region Eventi

		/// <summary>
		/// Raised by the cancel item of MenuPermanenza.
		/// </summary>
		public delegate void AnnullaCambioPermanenzaEventHandler(object sender, PrenotazioneEventArgs args);
		public event AnnullaCambioPermanenzaEventHandler AnnullaCambioPermanenzaEvent;

		/// <summary>
		/// Raised by the cancel item of MenuInMovimento.
		/// </summary>
		public delegate void AnnullaSpostamentoEventHandler(object sender, PrenotazioneEventArgs args);
		public event AnnullaSpostamentoEventHandler AnnullaSpostamentoEvent;

		/// <summary>
		/// Whole-booking move, raised by SpostaPrenotazione after the shapes are faded.
		/// </summary>
		public delegate void SpostaTuttaPrentoazioneEventHandler(object sender, PrenotazioneEventArgs args);
		public event SpostaTuttaPrentoazioneEventHandler SpostaTuttaPrentoazioneEvent;

		/// <summary>
		/// Move from a day, carrying the partial booking built in SpostaPrenotazioneDal.
		/// </summary>
		public delegate void SpostaPrentoazioneDalEventHandler(object sender, PrenotazioneEventArgs args);
		public event SpostaPrentoazioneDalEventHandler SpostaPrentoazioneDalEvent;

		public delegate void SpostaDalEventHandler(object sender, SpostamentoEventArgs args);
		public event SpostaDalEventHandler SpostaDalEvent;

		public delegate void CambiaPermanenzaEventHandler(object sender, PrenotazioneEventArgs args);
		public event CambiaPermanenzaEventHandler CambiaPermanenzaEvent;

		/// <summary>
		/// Receives the booking Id stored in the "Cancella" item's Tag.
		/// </summary>
		public delegate void CancellaPrenotazioneEventHandler(object sender, int idprenotazione);
		public event CancellaPrenotazioneEventHandler CancellaPrenotazioneEvent;

		public delegate void CambioColoreEventHandler(object sender, int idprenotazione, string colore);
		public event CambioColoreEventHandler CambiaColoreEvent;

		public delegate void CambioCameraEventHandler(object sender, Model.Prenotazione prenotazione, string camera);
		public event CambioCameraEventHandler CambioCameraEvent;

		/// <summary>
		/// The date is the day under the mouse at the last menu opening; it may be null only if the
		/// Tag is not a DateTime.
		/// </summary>
		public delegate void InversioneCameraEventHandler(DateTime? Data, Model.Prenotazione prenotazione, string camera);
		public event InversioneCameraEventHandler InversioneCameraEvent;
		public delegate void RiaperturaEventHandler(object sender, int idprenotazione, DateTime datariapertura);

		public event RiaperturaEventHandler RiaperturaEvent;
		public delegate void CambioCameraDalEventHandler(object sender, PrenotazioneEventArgs args, string risorsa);
		public event CambioCameraDalEventHandler CambioCameraDalEvent;
		/// <summary>
		/// The lock query returns bool. With several subscribers, only the last one's result
		/// reaches islocked.
		/// </summary>
		public delegate bool IsLockedEventHandler(int idprenotazione);
		public event IsLockedEventHandler IsLockedEvent;
		public delegate void SpostaRigaEventHandler(object sender, int idprenotazione, DateTime datainizio, DateTime datafine, string cameradestinazione);
		public event SpostaRigaEventHandler SpostaRigaEvent = new SpostaRigaEventHandler((a, b, c, d, f) =>
		   {

		   });
		public event AccorpaPrenotazioneEventHandler AccorpaPrenotazioneEvent;
		public delegate void AccorpaPrenotazioneEventHandler(object sender, int idprenotazione);
		#endregion
		/// <summary>
		/// Drops the booking, bindings, shapes and tooltip, then sets grid1 to null, so Resetta or
		/// IdDettaglio must not run afterwards. Click handlers are removed by matching header text,
		/// and the Opened handler is removed too. Removing through new delegate instances works
		/// because delegate equality compares target and method.
		/// </summary>
		public void Dispose()
		{
			prenotazione = null;
			this.DataContext = null;
			grid1.Children.Clear();
			grid1 = null;
			this.ToolTip = null;
			menu.Items.Clear();
			menu = null;
			if (this.ContextMenu != null)
			{
				foreach (var item in ContextMenu.Items)
				{
					if (item is MenuItem)
					{
						MenuItem mi = (MenuItem)item;
						// Header is an object. The string cases match only when it holds an equal
						// string, and any other header falls through.
						switch (mi.Header)
						{
							case "Prenotazione":
								mi.Click -= new RoutedEventHandler(vaiaprenotazione);
								break;
							case "Preconto":
								mi.Click -= new RoutedEventHandler(preconto);
								break;
							case "Conto":
								mi.Click -= new RoutedEventHandler(conto);
								break;
							case "Addebiti":
								mi.Click -= new RoutedEventHandler(addebiti);
								break;
							case "Cancella":
								mi.Click -= new RoutedEventHandler(CancellaPrenotazione);
								break;
							case "Sposta":
								mi.Click -= new RoutedEventHandler(SpostaPrenotazione);
								break;
							case "Cambio colore":
								mi.Click -= new RoutedEventHandler(CambioColore);
								break;
							case "Modifica Permanenza":
								mi.Click -= new RoutedEventHandler(CambiaPermanenza);
								break;
							case "Cambio Camera":
								mi.Click -= new RoutedEventHandler(cambiocamera_Click);
								break;
							case "Inverti Camera":
								mi.Click -= new RoutedEventHandler(inversionecamera_Click);
								break;
							case "Storico Prenotazione":
								mi.Click -= new RoutedEventHandler(StoricoPrenotazione);
								break;
						}
						mi = null;
					}
				}
				this.ContextMenu.Opened -= new RoutedEventHandler(menuoriginale_Opened);
				this.ContextMenu = null;
			}
		}
	}

}
