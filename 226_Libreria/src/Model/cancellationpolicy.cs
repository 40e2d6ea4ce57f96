/*
 * Describes a cancellation policy by Descrizione, Testo, a day count and an obsolete flag, and
 * gathers the clifor, ctrhotelstagioni, prenotazioni, obvitix and cancellationpolicyperiodi
 * records linked to it.
 */
namespace Libreria.Model
{
    using System;
    using System.Collections.Generic;

    public class cancellationpolicy
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Testo { get; set; }
        /// <summary>
        /// This is a nullable int, so null means no day count was stored, which differs from 0.
        /// </summary>
        public Nullable<int> GiorniCancellazionePrenotazioneGarantita { get; set; }
        /// <summary>
        /// swObsoleto has three states, with null distinct from false, so filters on obsolete
        /// policies need to say how null is treated.
        /// </summary>
        public Nullable<bool> swObsoleto { get; set; }

        public virtual List<clifor> clifor { get; set; }
        public virtual List<ctrhotelstagioni> ctrhotelstagioni { get; set; }
        public virtual List<prenotazioni> prenotazioni { get; set; }
        public virtual List<obvitix> obvitix { get; set; }
        public virtual List<cancellationpolicyperiodi> cancellationpolicyperiodi { get; set; }

        /// <summary>
        /// All five lists start empty.
        /// </summary>
        public cancellationpolicy()
        {
            this.clifor = new List<clifor>();
            this.ctrhotelstagioni = new List<ctrhotelstagioni>();
            this.prenotazioni = new List<prenotazioni>();
            this.obvitix = new List<obvitix>();
            this.cancellationpolicyperiodi = new List<cancellationpolicyperiodi>();
        }
    }
}
