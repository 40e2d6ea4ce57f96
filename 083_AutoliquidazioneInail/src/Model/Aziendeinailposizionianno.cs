/*
 * Holds one yearly row for a position, linked by IdInailPosizioni, with Anno, Tasso,
 * TassoSilicosiAsbestosi, AgevolazionePerc, AgevolazioneTipo, ImportoAnticipato, ImportoPresunto,
 * RetribuzioniAggiuntiva, swAutotrasportoRiduzioni and RiduzioneL1472013. Every setter stores the
 * value and calls OnPropertyChanged with the matching property name. There is no IDataErrorInfo
 * check here, unlike the artigiani yearly row, so zero or null values are accepted as they are.
 */
using System;
using Libreria;

namespace AutoliquidazioneInail.Model
{
	public class Aziendeinailposizionianno : ZENRELORModel
	{
        #region "Proprietà"

        private int id;
		public int Id
		{
			get { return id; }
			set 
			{
				id = value;
				OnPropertyChanged("Id");
			}
		}

		private int idinailposizioni;
		public int IdInailPosizioni
		{
			get { return idinailposizioni; }
			set 
			{
				idinailposizioni = value;
				OnPropertyChanged("IdInailPosizioni");
			}
		}

		/// <summary>
		/// Anno is Int16 here while the artigiani yearly row uses int, so copying a year from that
		/// row into this one needs an explicit cast to short.
		/// </summary>
		private Int16 anno;
		public Int16 Anno
		{
			get { return anno; }
			set 
			{
				anno = value;
				OnPropertyChanged("Anno");
			}
		}

		private decimal? tasso;
		public decimal? Tasso
		{
			get { return tasso; }
			set 
			{
				tasso = value;
				OnPropertyChanged("Tasso");
			}
		}

		private decimal? tassosilicosiasbestosi;
		public decimal? TassoSilicosiAsbestosi
		{
			get { return tassosilicosiasbestosi; }
			set 
			{
				tassosilicosiasbestosi = value;
				OnPropertyChanged("TassoSilicosiAsbestosi");
			}
		}
	
		private decimal? agevolazioneperc;
		public decimal? AgevolazionePerc
		{
			get { return agevolazioneperc; }
			set 
			{
				agevolazioneperc = value;
				OnPropertyChanged("AgevolazionePerc");
			}
		}

		private byte? agevolazionetipo;
		public byte? AgevolazioneTipo
		{
			get { return agevolazionetipo; }
			set 
			{
				agevolazionetipo = value;
				OnPropertyChanged("AgevolazioneTipo");
			}
		}

		private decimal? importoanticipato;
		public decimal? ImportoAnticipato
		{
			get { return importoanticipato; }
			set 
			{
				importoanticipato = value;
				OnPropertyChanged("ImportoAnticipato");
			}
		}

		private decimal? importopresunto;
		public decimal? ImportoPresunto
		{
			get { return importopresunto; }
			set 
			{
				importopresunto = value;
				OnPropertyChanged("ImportoPresunto");
			}
		}

		private decimal? retribuzioniaggiuntiva;
		public decimal? RetribuzioniAggiuntiva
		{
			get { return retribuzioniaggiuntiva; }
			set 
			{
				retribuzioniaggiuntiva = value;
				OnPropertyChanged("RetribuzioniAggiuntiva");
			}
		}

		private bool? swautotrasportoriduzioni;
		public bool? swAutotrasportoRiduzioni
		{
			get { return swautotrasportoriduzioni; }
			set 
			{
				swautotrasportoriduzioni = value;
				OnPropertyChanged("swAutotrasportoRiduzioni");
			}
		}

		/// <summary>
		/// Carries CifreIntere(3) and CifreDecimali(2), the same pair used on RiduzioneL1472013 in
		/// the other models, and stays nullable so the value can be left unset.
		/// </summary>
		private decimal? riduzionel1472013;
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? RiduzioneL1472013
		{
			get { return riduzionel1472013; }
			set 
			{
				riduzionel1472013 = value;
				OnPropertyChanged("RiduzioneL1472013");
			}
		}
		
		
		#endregion
		
	}
}
