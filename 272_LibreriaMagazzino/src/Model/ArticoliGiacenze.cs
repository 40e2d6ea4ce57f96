/*
 * Holds per-article stock and cost figures. ArticoliGiacenze and DepositiGiacenze are plain
 * auto-property carriers with no change notification. GiacenzeCalcolo inherits ZENRELORModel, and
 * every setter passes a property name to the inherited OnPropertyChanged. In GiacenzeCalcolo
 * several values are derived on each read rather than stored: every Media average divides a value
 * total by its quantity, Disponibilita combines stock with open orders and commitments,
 * QtaDaInventariare depends on StatoInventario, and each pair of colour brushes follows one sw
 * flag. Setters of the inputs also announce the derived property, so a bound view knows to read it
 * again.
 */
using System;
using Libreria;

namespace LibreriaMagazzino.Model
{
	/// <summary>
	/// Plain carrier of per-article prices and limits whose setters raise no notification.
	/// RicaricaMinima and Capacita are nullable, so an absent value stays distinct from zero.
	/// </summary>
	public class ArticoliGiacenze
	{

		public int Id { get; set; }
		public decimal PrezzoVendita { get; set; }
		public decimal PrezzoAcquisto { get; set; }
		public decimal? RicaricaMinima { get; set; }
		public decimal? Capacita { get; set; }
		public int UltimoMovimento { get; set; }

	}

	/// <summary>
	/// Carries only a deposit Id, with no other state or behaviour.
	/// </summary>
	public class DepositiGiacenze
	{
		public int Id { get; set; }
	}

	/// <summary>
	/// Groups movement totals in Quantita/Valore pairs (Iniziale, Carichi, Scarichi, Rientro,
	/// ResoFornitore, ResoCliente, CarichiInterni, ScarichiInterni, CarichiPassaggi,
	/// ScarichiPassaggi, OrdiniFornitore, ImpegniCliente). Every pair except the two Reso pairs,
	/// OrdiniFornitore and ImpegniCliente also exposes a Media average that is computed from the
	/// pair on each read.
	/// </summary>
	public class GiacenzeCalcolo : ZENRELORModel
	{
		/// <summary>
		/// The getters overwrite the *media and disponibilita fields on every read, so these fields
		/// only hold the last computed value.
		/// </summary>
		private int id;
		private int idarticolodeposito;
		private int idarticolo;
		private int iddeposito;
		private int esercizio;
		private Int16 sezionale;
		private decimal inizialequantita;
		private decimal inizialevalore;
		private decimal inizialemedia;
		private decimal? costoultimoannoprecedente;
		private decimal? stockquantita;
		private string statoinventario;
		private decimal? quantitaalladata;
		private decimal? quantitainventariata;
		private DateTime? datainventario;
		private decimal carichiquantita;
		private decimal carichivalore;
		private decimal carichimedia;
		private DateTime? carichiultimadata;
		private decimal scarichiQuantita;
		private decimal scarichiValore;
		private decimal scarichiMedia;
		private DateTime? scarichiUltimaData;
		private decimal rientroQuantita;
		private decimal rientroValore;
		private decimal rientroMedia;
		private decimal resoFornitoreQuantita;
		private decimal resoFornitoreValore;
		private decimal resoClienteQuantita;
		private decimal resoClienteValore;
		private decimal carichiInterniQuantita;
		private decimal carichiInterniValore;
		private decimal carichiInterniMedia;
		private decimal scarichiInterniQuantita;
		private decimal scarichiInterniValore;
		private decimal scarichiInterniMedia;
		private decimal carichiPassaggiQuantita;
		private decimal carichiPassaggiValore;
		private decimal carichiPassaggiMedia;
		private decimal scarichiPassaggiQuantita;
		private decimal scarichiPassaggiValore;
		private decimal scarichiPassaggiMedia;
		private decimal ordiniFornitoreQuantita;
		private decimal ordiniFornitoreValore;
		private decimal impegniClienteQuantita;
		private decimal impegniClienteValore;
		private decimal esistenza;
		private decimal costoUltimo;
		private decimal disponibilita;
		private decimal cmp;
		private decimal marginescorta;
		private decimal scortaminima;
		private decimal scortamassimaordini;
		private decimal prezzolistino;
		private string codificacostoultimo;
		private decimal? ricaricaminima;
		private decimal? costoalto;
		private System.Windows.Media.Brush colorecostofore;
		private System.Windows.Media.Brush colorecostoback;
		private bool swsottocosto;
		private System.Windows.Media.Brush coloremarginefore;
		private System.Windows.Media.Brush coloremargineback;
		private bool swmargine;
		private System.Windows.Media.Brush coloreesistenzafore;
		private System.Windows.Media.Brush coloreesistenzaback;
		private bool swesistenza;
		private System.Windows.Media.Brush coloredisponibilitafore;
		private System.Windows.Media.Brush coloredisponibilitaback;
		private bool swdisponibilita;


		public int Id
		{
			get { return id; }
			set { id = value; OnPropertyChanged("Id"); }
		}

		public int IdArticoloDeposito
		{
			get { return idarticolodeposito; }
			set { idarticolodeposito = value; OnPropertyChanged("IdArticoloDeposito"); }
		}

		public int IdArticolo
		{
			get { return idarticolo; }
			set { idarticolo = value; OnPropertyChanged("IdArticolo"); }
		}

		public int IdDeposito
		{
			get { return iddeposito; }
			set { iddeposito = value; OnPropertyChanged("IdDeposito"); }
		}

		public int Esercizio
		{
			get { return esercizio; }
			set { esercizio = value; OnPropertyChanged("Esercizio"); }
		}

		public Int16 Sezionale
		{
			get { return sezionale; }
			set { sezionale = value; OnPropertyChanged("Sezionale"); }
		}

		public decimal InizialeQuantita
		{
			get { return inizialequantita; }
			// Changing either input also raises InizialeMedia, because that average is computed
			// from both inputs and has no stored value of its own to update.
			set { inizialequantita = value; OnPropertyChanged("InizialeMedia"); OnPropertyChanged("InizialeQuantita"); }
		}

		public decimal InizialeValore
		{
			get { return inizialevalore; }
			set { inizialevalore = value; OnPropertyChanged("InizialeMedia"); OnPropertyChanged("InizialeValore"); }
		}

		/// <summary>
		/// Returns InizialeValore divided by InizialeQuantita, or 0 when the quantity is 0, which
		/// avoids the DivideByZeroException that decimal division would throw; for example, a value
		/// of 150 over a quantity of 12 gives 12.5. The getter recomputes the result on every read,
		/// so a value assigned through the setter is replaced at the next read.
		/// </summary>
		public decimal InizialeMedia
		{
			get
			{
				inizialemedia = 0;
				if (InizialeQuantita != 0)
				{
					inizialemedia = InizialeValore / InizialeQuantita;
				}
				return inizialemedia;
			}
			set { inizialemedia = value; OnPropertyChanged("InizialeMedia"); }
		}

		public decimal? CostoUltimoAnnoPrecedente
		{
			get { return costoultimoannoprecedente; }
			set { costoultimoannoprecedente = value; OnPropertyChanged("CostoUltimoAnnoPrecedente"); }
		}

		public decimal? StockQuantita
		{
			get { return stockquantita; }
			set { stockquantita = value; OnPropertyChanged("StockQuantita"); }
		}

		public string StatoInventario
		{
			get { return statoinventario; }
			set { statoinventario = value; OnPropertyChanged("StatoInventario"); }
		}

		public decimal? QuantitaAllaData
		{
			get { return quantitaalladata; }
			set { quantitaalladata = value; OnPropertyChanged("QuantitaAllaData"); }
		}

		public decimal? QuantitaInventariata
		{
			get { return quantitainventariata; }
			set { quantitainventariata = value; OnPropertyChanged("QuantitaInventariata"); }
		}

		public DateTime? DataInventario
		{
			get { return datainventario; }
			set { datainventario = value; OnPropertyChanged("DataInventario"); }
		}

		public decimal CarichiQuantita
		{
			get { return carichiquantita; }
			// Raises CarichiMedia as well, because that average depends on this quantity.
			set { carichiquantita = value; OnPropertyChanged("CarichiMedia"); OnPropertyChanged("CarichiQuantita"); }
		}

		public decimal CarichiValore
		{
			get { return carichivalore; }
			set { carichivalore = value; OnPropertyChanged("CarichiMedia"); OnPropertyChanged("CarichiValore"); }
		}

		/// <summary>
		/// Uses the same guarded division as InizialeMedia over the Carichi pair: with
		/// CarichiValore 90 and CarichiQuantita 0 it returns 0 instead of throwing.
		/// </summary>
		public decimal CarichiMedia
		{
			get
			{
				carichimedia = 0;
				if (CarichiQuantita != 0) carichimedia = CarichiValore / CarichiQuantita;
				return carichimedia;
			}
			set { carichimedia = value; OnPropertyChanged("CarichiMedia"); }
		}

		public DateTime? CarichiUltimaData
		{
			get { return carichiultimadata; }
			set { carichiultimadata = value; OnPropertyChanged("CarichiUltimaData"); }
		}

		public decimal ScarichiQuantita
		{
			get { return scarichiQuantita; }
			set { scarichiQuantita = value; OnPropertyChanged("ScarichiMedia"); OnPropertyChanged("ScarichiQuantita"); }
		}

		public decimal ScarichiValore
		{
			get { return scarichiValore; }
			set { scarichiValore = value; OnPropertyChanged("ScarichiMedia"); OnPropertyChanged("ScarichiValore"); }
		}

		public decimal ScarichiMedia
		{
			get
			{
				scarichiMedia = 0;
				// The zero check reads the scarichiQuantita field while the division reads the
				// properties. Both give the same value, because the property returns that field
				// unchanged.
				if (scarichiQuantita != 0) scarichiMedia = ScarichiValore / ScarichiQuantita;
				return scarichiMedia;
			}
			set { scarichiMedia = value; OnPropertyChanged("ScarichiMedia"); }
		}

		public DateTime? ScarichiUltimaData
		{
			get { return scarichiUltimaData; }
			set { scarichiUltimaData = value; OnPropertyChanged("ScarichiUltimaData"); }
		}

		public decimal RientroQuantita
		{
			get { return rientroQuantita; }
			set { rientroQuantita = value; OnPropertyChanged("RientroMedia"); OnPropertyChanged("RientroQuantita"); }
		}

		public decimal RientroValore
		{
			get { return rientroValore; }
			set { rientroValore = value; OnPropertyChanged("RientroMedia"); OnPropertyChanged("RientroValore"); }
		}

		/// <summary>
		/// Average per unit of the Rientro pair, 0 when RientroQuantita is 0; for example, 30 over
		/// 4 gives 7.5.
		/// </summary>
		public decimal RientroMedia
		{
			get
			{
				rientroMedia = 0;
				if (RientroQuantita != 0) rientroMedia = RientroValore / RientroQuantita;
				return rientroMedia;
			}
			set { rientroMedia = value; OnPropertyChanged("RientroMedia"); }
		}

		/// <summary>
		/// The two Reso pairs have no derived average, so their setters raise only their own name.
		/// </summary>
		public decimal ResoFornitoreQuantita
		{
			get { return resoFornitoreQuantita; }
			set { resoFornitoreQuantita = value; OnPropertyChanged("ResoFornitoreQuantita"); }
		}

		public decimal ResoFornitoreValore
		{
			get { return resoFornitoreValore; }
			set { resoFornitoreValore = value; OnPropertyChanged("ResoFornitoreValore"); }
		}

		public decimal ResoClienteQuantita
		{
			get { return resoClienteQuantita; }
			set { resoClienteQuantita = value; OnPropertyChanged("ResoClienteQuantita"); }
		}

		public decimal ResoClienteValore
		{
			get { return resoClienteValore; }
			set { resoClienteValore = value; OnPropertyChanged("ResoClienteValore"); }
		}

		public decimal CarichiInterniQuantita
		{
			get { return carichiInterniQuantita; }
			set { carichiInterniQuantita = value; OnPropertyChanged("CarichiInterniMedia"); OnPropertyChanged("CarichiInterniQuantita"); }
		}

		public decimal CarichiInterniValore
		{
			get { return carichiInterniValore; }
			set { carichiInterniValore = value; OnPropertyChanged("CarichiInterniMedia"); OnPropertyChanged("CarichiInterniValore"); }
		}

		/// <summary>
		/// The Interni and Passaggi averages below follow the same rule: total value divided by
		/// quantity, 0 for a zero quantity, recomputed on each read.
		/// </summary>
		public decimal CarichiInterniMedia
		{
			get
			{
				carichiInterniMedia = 0;
				if (CarichiInterniQuantita != 0) carichiInterniMedia = CarichiInterniValore / CarichiInterniQuantita;
				return carichiInterniMedia;
			}
			set { carichiInterniMedia = value; OnPropertyChanged("CarichiInterniMedia"); }
		}

		public decimal ScarichiInterniQuantita
		{
			get { return scarichiInterniQuantita; }
			set { scarichiInterniQuantita = value; OnPropertyChanged("ScarichiInterniMedia"); OnPropertyChanged("ScarichiInterniQuantita"); }
		}

		public decimal ScarichiInterniValore
		{
			get { return scarichiInterniValore; }
			set { scarichiInterniValore = value; OnPropertyChanged("ScarichiInterniMedia"); OnPropertyChanged("ScarichiInterniValore"); }
		}

		public decimal ScarichiInterniMedia
		{
			get
			{
				scarichiInterniMedia = 0;
				if (ScarichiInterniQuantita != 0) scarichiInterniMedia = ScarichiInterniValore / ScarichiInterniQuantita;
				return scarichiInterniMedia;
			}
			set { scarichiInterniMedia = value; OnPropertyChanged("ScarichiInterniMedia"); }
		}

		public decimal CarichiPassaggiQuantita
		{
			get { return carichiPassaggiQuantita; }
			set { carichiPassaggiQuantita = value; OnPropertyChanged("CarichiPassaggiMedia"); OnPropertyChanged("CarichiPassaggiQuantita"); }
		}

		public decimal CarichiPassaggiValore
		{
			get { return carichiPassaggiValore; }
			set { carichiPassaggiValore = value; OnPropertyChanged("CarichiPassaggiMedia"); OnPropertyChanged("CarichiPassaggiValore"); }
		}

		public decimal CarichiPassaggiMedia
		{
			get
			{
				carichiPassaggiMedia = 0;
				if (CarichiPassaggiQuantita != 0) carichiPassaggiMedia = CarichiPassaggiValore / CarichiPassaggiQuantita;
				return carichiPassaggiMedia;
			}
			set { carichiPassaggiMedia = value; OnPropertyChanged("CarichiPassaggiMedia"); }
		}

		public decimal ScarichiPassaggiQuantita
		{
			get { return scarichiPassaggiQuantita; }
			set { scarichiPassaggiQuantita = value; OnPropertyChanged("ScarichiPassaggiMedia"); OnPropertyChanged("ScarichiPassaggiQuantita"); }
		}

		public decimal ScarichiPassaggiValore
		{
			get { return scarichiPassaggiValore; }
			set { scarichiPassaggiValore = value; OnPropertyChanged("ScarichiPassaggiMedia"); OnPropertyChanged("ScarichiPassaggiValore"); }
		}

		public decimal ScarichiPassaggiMedia
		{
			get
			{

				scarichiPassaggiMedia = 0;
				if (ScarichiPassaggiQuantita != 0) scarichiPassaggiMedia = ScarichiPassaggiValore / ScarichiPassaggiQuantita;
				return scarichiPassaggiMedia;
			}
			set { scarichiPassaggiMedia = value; OnPropertyChanged("ScarichiPassaggiMedia"); }
		}

		public decimal OrdiniFornitoreQuantita
		{
			get { return ordiniFornitoreQuantita; }
			// Raises Disponibilita, because open supplier orders are added into it.
			set { ordiniFornitoreQuantita = value; OnPropertyChanged("Disponibilita"); OnPropertyChanged("OrdiniFornitoreQuantita"); }
		}

		public decimal OrdiniFornitoreValore
		{
			get { return ordiniFornitoreValore; }
			set { ordiniFornitoreValore = value; OnPropertyChanged("OrdiniFornitoreValore"); }
		}

		public decimal ImpegniClienteQuantita
		{
			get { return impegniClienteQuantita; }
			// Raises Disponibilita, because customer commitments are subtracted from it.
			set { impegniClienteQuantita = value; OnPropertyChanged("Disponibilita"); OnPropertyChanged("ImpegniClienteQuantita"); }
		}

		public decimal ImpegniClienteValore
		{
			get { return impegniClienteValore; }
			set { impegniClienteValore = value; OnPropertyChanged("ImpegniClienteValore"); }
		}

		public decimal Esistenza
		{
			get { return esistenza; }
			// Raises Disponibilita, whose value starts from Esistenza.
			set { esistenza = value; OnPropertyChanged("Disponibilita"); OnPropertyChanged("Esistenza"); }
		}

		public decimal CostoUltimo
		{
			get { return costoUltimo; }
			set { costoUltimo = value; OnPropertyChanged("CostoUltimo"); }
		}

		/// <summary>
		/// Computed on every read as Esistenza + OrdiniFornitoreQuantita - ImpegniClienteQuantita.
		/// With 10 in stock, 5 on order and 3 committed it returns 12, and it goes negative when
		/// commitments exceed the other two. A value assigned through the setter is overwritten at
		/// the next read.
		/// </summary>
		public decimal Disponibilita
		{
			get
			{
				disponibilita = Esistenza + OrdiniFornitoreQuantita - ImpegniClienteQuantita;
				return disponibilita;
			}
			set { disponibilita = value; OnPropertyChanged("Disponibilita"); }
		}

		/// <summary>
		/// Stored as given; nothing in this class derives Cmp from the movement totals.
		/// </summary>
		public decimal Cmp
		{
			get { return cmp; }
			set { cmp = value; OnPropertyChanged("Cmp"); }
		}

		public decimal MargineScorta
		{
			get { return marginescorta; }
			set { marginescorta = value; OnPropertyChanged("MargineScorta"); }
		}

		public decimal ScortaMinima
		{
			get { return scortaminima; }
			set { scortaminima = value; OnPropertyChanged("ScortaMinima"); }
		}

		public decimal ScortaMassimaOrdini
		{
			get { return scortamassimaordini; }
			set { scortamassimaordini = value; OnPropertyChanged("ScortaMassimaOrdini"); }
		}

		public decimal PrezzoListino
		{
			get { return prezzolistino; }
			set { prezzolistino = value; OnPropertyChanged("PrezzoListino"); }
		}

		public string CodificaCostoUltimo
		{
			get { return codificacostoultimo; }
			set { codificacostoultimo = value; OnPropertyChanged("CodificaCostoUltimo"); }
		}

		public decimal? RicaricaMinima
		{
			get { return ricaricaminima; }
			set { ricaricaminima = value; OnPropertyChanged("RicaricaMinima"); }
		}

		public decimal? CostoAlto
		{
			get { return costoalto; }
			set { costoalto = value; OnPropertyChanged("CostoAlto"); }
		}

		/// <summary>
		/// The foreground depends only on swSottocosto: white when the flag is set and black
		/// otherwise, which pairs with the red background that ColoreCostoBack returns for the same
		/// flag.
		/// </summary>
		public System.Windows.Media.Brush ColoreCostoFore
		{
			get
			{
				if (swSottocosto) return System.Windows.Media.Brushes.White; else return System.Windows.Media.Brushes.Black;
			}
			set { this.colorecostofore = value; OnPropertyChanged("ColoreCostoFore"); }
		}
		public System.Windows.Media.Brush ColoreCostoBack
		{
			get { if (swSottocosto) return System.Windows.Media.Brushes.Red; else return System.Windows.Media.Brushes.White; }
			set { this.colorecostoback = value; OnPropertyChanged("ColoreCostoBack"); }
		}
		/// <summary>
		/// Setting the flag also raises both Colore Costo properties, because their getters read
		/// only this flag and a bound view must read them again to pick up the new colours. Nothing
		/// in this class sets any sw flag, so callers decide when a figure is highlighted.
		/// </summary>
		public bool swSottocosto
		{
			get { return swsottocosto; }
			set
			{
				this.swsottocosto = value; OnPropertyChanged("ColoreCostoBack");
				OnPropertyChanged("ColoreCostoFore");
				OnPropertyChanged("swSottocosto");
			}
		}
		/// <summary>
		/// The Margine, Esistenza and Disponibilita colour pairs repeat the same scheme, each
		/// driven only by its own sw flag: white on red when the flag is true and black on white
		/// when it is false.
		/// </summary>
		public System.Windows.Media.Brush ColoreMargineFore
		{
			get
			{
				if (swMargine) return System.Windows.Media.Brushes.White; else return System.Windows.Media.Brushes.Black;
			}
			set { this.coloremarginefore = value; OnPropertyChanged("ColoreMargineFore"); }
		}
		public System.Windows.Media.Brush ColoreMargineBack
		{
			get { if (swMargine) return System.Windows.Media.Brushes.Red; else return System.Windows.Media.Brushes.White; }
			set { this.coloremargineback = value; OnPropertyChanged("ColoreMargineBack"); }
		}
		public bool swMargine
		{
			get { return swmargine; }
			set
			{
				this.swmargine = value; OnPropertyChanged("ColoreMargineBack");
				OnPropertyChanged("ColoreMargineFore");
				OnPropertyChanged("swMargine");

			}
		}
		public System.Windows.Media.Brush ColoreEsistenzaFore
		{
			get
			{
				if (swEsistenza) return System.Windows.Media.Brushes.White; else return System.Windows.Media.Brushes.Black;
			}
			set { this.coloreesistenzafore = value; OnPropertyChanged("ColoreEsistenzaFore"); }
		}
		public System.Windows.Media.Brush ColoreEsistenzaBack
		{
			get { if (swEsistenza) return System.Windows.Media.Brushes.Red; else return System.Windows.Media.Brushes.White; }
			set { this.coloreesistenzaback = value; OnPropertyChanged("ColoreEsistenzaBack"); }
		}
		public bool swEsistenza
		{
			get { return swesistenza; }
			set
			{
				this.swesistenza = value; OnPropertyChanged("ColoreEsistenzaBack");
				OnPropertyChanged("ColoreEsistenzaFore");
				OnPropertyChanged("swEsistenza");
			}
		}
		public System.Windows.Media.Brush ColoreDisponibilitaFore
		{
			get
			{
				if (swDisponibilita) return System.Windows.Media.Brushes.White; else return System.Windows.Media.Brushes.Black;
			}
			set { this.coloredisponibilitafore = value; OnPropertyChanged("ColoreDisponibilitaFore"); }
		}
		public System.Windows.Media.Brush ColoreDisponibilitaBack
		{
			get { if (swDisponibilita) return System.Windows.Media.Brushes.Red; else return System.Windows.Media.Brushes.White; }
			set { this.coloredisponibilitaback = value; OnPropertyChanged("ColoreDisponibilitaBack"); }
		}
		public bool swDisponibilita
		{
			get { return swdisponibilita; }
			set
			{
				this.swdisponibilita = value; OnPropertyChanged("ColoreDisponibilitaBack");
				OnPropertyChanged("ColoreDisponibilitaFore");
				OnPropertyChanged("swDisponibilita");
			}
		}

		private decimal? qtadainventariare;
		/// <summary>
		/// Recomputed from null on every read. Only when StatoInventario is exactly "I" (an
		/// ordinal, case-sensitive comparison) does the getter pass that null through
		/// FunzioniNumeriche.SottraiValore with QuantitaAllaData and then through AggiungiValore
		/// with QuantitaInventariata. Those helpers decide how null operands combine. Any other
		/// state, including null, yields null.
		/// </summary>
		public decimal? QtaDaInventariare
		{
			get
			{
				qtadainventariare = null;
				if (StatoInventario == "I")
				{
					qtadainventariare = FunzioniNumeriche.SottraiValore(qtadainventariare, QuantitaAllaData);
					qtadainventariare = FunzioniNumeriche.AggiungiValore(qtadainventariare, QuantitaInventariata);
				}
				return qtadainventariare;
			}
			set { qtadainventariare = value; OnPropertyChanged("QtaDaInventariare"); }
		}


	}

}
