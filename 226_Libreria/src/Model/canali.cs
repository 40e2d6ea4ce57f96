/*
 * Describes a canali entry by Descrizione, Tipo and Sigla and gathers the records of other classes
 * that point to it, in thirteen lists that the constructor sets to empty.
 */
namespace Libreria.Model
{
    using System.Collections.Generic;

    public class canali
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
        public string Sigla { get; set; }

        /// <summary>
        /// A target class can point to a channel through more than one key, so clifor and
        /// prenotazioni each appear twice here, with the second list named after the other key.
        /// </summary>
        public virtual List<clifor> clifor { get; set; }
        public virtual List<clifor> clifor_htlMercato { get; set; }
        public virtual List<prenotazioni> prenotazioni { get; set; }
        public virtual List<prenotazioni> prenotazioni_IdMercato { get; set; }
        /// <summary>
        /// obvitix refers to channels through five different keys, each with its own list; one
        /// obvitix record can appear in several of these lists when its keys name the same channel.
        /// </summary>
        public virtual List<obvitix> obvitix_IdCanalePassanti { get; set; }
        public virtual List<obvitix> obvitix_IdCanaleEventi { get; set; }
        public virtual List<obvitix> obvitix_IdCanalePortali { get; set; }
        public virtual List<obvitix> obvitix_IdCanaleBookingEngine { get; set; }
        public virtual List<obvitix> obvitix_IdCanale { get; set; }
        public virtual List<gestionepuntiaddebito> gestionepuntiaddebito { get; set; }
        public virtual List<budgethotel> budgethotel { get; set; }
        public virtual List<matrimonicontatti> matrimonicontatti { get; set; }
        public virtual List<matrimonieventi> matrimonieventi { get; set; }

        /// <summary>
        /// Every list is created here so a new channel never starts with a null collection, though
        /// the public setters still allow one to be replaced later.
        /// </summary>
        public canali()
        {
            this.clifor = new List<clifor>();
            this.clifor_htlMercato = new List<clifor>();
            this.prenotazioni = new List<prenotazioni>();
            this.prenotazioni_IdMercato = new List<prenotazioni>();
            this.obvitix_IdCanalePassanti = new List<obvitix>();
            this.obvitix_IdCanaleEventi = new List<obvitix>();
            this.obvitix_IdCanalePortali = new List<obvitix>();
            this.obvitix_IdCanaleBookingEngine = new List<obvitix>();
            this.obvitix_IdCanale = new List<obvitix>();
            this.gestionepuntiaddebito = new List<gestionepuntiaddebito>();
            this.budgethotel = new List<budgethotel>();
            this.matrimonicontatti = new List<matrimonicontatti>();
            this.matrimonieventi = new List<matrimonieventi>();
        }
    }
}
