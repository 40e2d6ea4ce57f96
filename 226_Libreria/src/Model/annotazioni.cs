/*
 * Holds a shared annotation record (Descrizione, Note, a byte Modulo, a Tipo string and an
 * optional decimal Valore) that many other tables refer to. Each List holds rows of one related
 * type. Some types appear more than once because they reach an annotation through different keys,
 * as with the three rapportopiani lists. The constructor creates every list empty, and nothing
 * else in the class has behavior.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class annotazioni
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Note { get; set; }
        /// <summary>
        /// Modulo is a byte, so its value must lie in the range 0–255.
        /// </summary>
        public byte Modulo { get; set; }
        public string Tipo { get; set; }
        public Nullable<decimal> Valore { get; set; }
        public virtual List<risorse> risorse { get; set; }
        public virtual List<movimentimagazzinoarticoli> movimentimagazzinoarticoli { get; set; }
        public virtual List<prenotazioni> prenotazioni { get; set; }
        public virtual List<prenotazionitipologie> prenotazionitipologie { get; set; }
        public virtual List<prenotazionirisorse> prenotazionirisorse { get; set; }
        /// <summary>
        /// There are three separate rapportopiani lists here, and two housekeeping lists below.
        /// Each suffix names a distinct relationship, and a row added to one list does not appear
        /// in the others.
        /// </summary>
        public virtual List<rapportopiani> rapportopiani_IdPreparazioneCamera { get; set; }
        public virtual List<rapportopiani> rapportopiani_IdPreparazionePrecedente { get; set; }
        public virtual List<rapportopiani> rapportopiani_IdPreparazioneMovimentazione { get; set; }
        public virtual List<addebitiannotazioni> addebitiannotazioni { get; set; }
        public virtual List<housekeeping> housekeeping_IdPreparazionePrecedente { get; set; }
        public virtual List<housekeeping> housekeeping_IdMovimentazione { get; set; }
        public virtual List<annotazionipreparazionecamere> annotazionipreparazionecamere { get; set; }
        public virtual List<articoliannotazioni> articoliannotazioni { get; set; }

        /// <summary>
        /// Creates all 13 collections empty, so callers can add rows to a new annotation without
        /// null checks.
        /// </summary>
        public annotazioni()
        {
            this.risorse = new List<risorse>();
            this.movimentimagazzinoarticoli = new List<movimentimagazzinoarticoli>();
            this.prenotazioni = new List<prenotazioni>();
            this.prenotazionitipologie = new List<prenotazionitipologie>();
            this.prenotazionirisorse = new List<prenotazionirisorse>();
            this.rapportopiani_IdPreparazioneCamera = new List<rapportopiani>();
            this.rapportopiani_IdPreparazionePrecedente = new List<rapportopiani>();
            this.rapportopiani_IdPreparazioneMovimentazione = new List<rapportopiani>();
            this.addebitiannotazioni = new List<addebitiannotazioni>();
            this.housekeeping_IdPreparazionePrecedente = new List<housekeeping>();
            this.housekeeping_IdMovimentazione = new List<housekeeping>();
            this.annotazionipreparazionecamere = new List<annotazionipreparazionecamere>();
            this.articoliannotazioni = new List<articoliannotazioni>();
        }
    }
}
