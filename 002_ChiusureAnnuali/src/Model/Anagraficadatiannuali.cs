/*
 * Plain data record of one person's settings for one year, keyed by IdAnagrafica and
 * AnnoDecorrenza. Its nullable flags and numbers let an unset value stay distinct from false or
 * zero, and it owns a list of Anagraficacarichi rows.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace ChiusureAnnuali.Model
{
    public class Anagraficadatiannuali 
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int AnnoDecorrenza { get; set; }
        public bool? swDetrazioniPerMesi { get; set; }
        public decimal? AlqFiscaleFissa { get; set; }
        public bool? swAlqFissaConguaglio { get; set; }
        public bool? swEsclusioneAnf { get; set; }
        public bool? swEsclDetrazioniPersonali { get; set; }
        public int? AltriRedditiDetrazioni { get; set; }
        public bool? swDetrazioniStagionali { get; set; }
        public bool? swAnfConiuge { get; set; }
        public bool? swEsclDetassazionePremi { get; set; }
        public bool? swEsclDetrazioneMinima { get; set; }

        public string TipoDetrazioneMensile { get; set; }
        public int? RedditoPresunto { get; set; }

        /// <summary>
        /// Not initialised here, so it stays null until a caller assigns it; once assigned, it
        /// reports additions and removals to bound views.
        /// </summary>
        public ObservableCollection<Anagraficacarichi> ListaCarichi { get; set; }
    }
}
