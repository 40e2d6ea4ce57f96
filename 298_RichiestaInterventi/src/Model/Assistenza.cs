/*
 * Holds one assistance request as a bindable model: each property setter stores its field and then
 * raises a change notification carrying the property's name, so a bound view refreshes. The
 * indexer supplies IDataErrorInfo validation. On every call it checks both required text fields
 * and records the combined outcome in IsValid, but it returns a message only for the column asked
 * about. DescrizionePriorita and DescrizioneStato carry display text filled in by the caller.
 * TipoConferma is a plain value with no notification.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace RichiestaInterventi.Model
{
    public class Assistenza : Libreria.ZENRELORModel, IDataErrorInfo
    {
        //Campi provenienti da db
        private int id;
        private int licenzauso;
        private DateTime datarichiesta;
        private string nomecontatto;
        private string descrizione;
        private int? idmodulo;
        private byte priorita;
        private string stato;
        private bool? swpresenzaallegati;
        private bool? swurgenza;
        private bool? swrichiestaapagamento;
        //Campi provenienti da accesso db
        private string descrizionepriorita;
        private string descrizionestato;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int LicenzaUso { get { return licenzauso; } set { licenzauso = value; OnPropertyChanged("LicenzaUso"); } }
        public DateTime DataRichiesta { get { return datarichiesta; } set { datarichiesta = value; OnPropertyChanged("DataRichiesta"); } }
        [LunghezzaMax(30)]
        public string NomeContatto { get { return nomecontatto; } set { nomecontatto = value; OnPropertyChanged("NomeContatto"); } }
        [LunghezzaMax(500)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public int? IdModulo { get { return idmodulo; } set { idmodulo = value; OnPropertyChanged("IdModulo"); } }
        public byte Priorita { get { return priorita; } set { priorita = value; OnPropertyChanged("Priorita"); } }
        [LunghezzaMax(2)]
        public string Stato { get { return stato; } set { stato = value; OnPropertyChanged("Stato"); } }
        public bool? swPresenzaAllegati { get { return swpresenzaallegati; } set { swpresenzaallegati = value; OnPropertyChanged("swPresenzaAllegati"); } }
        public bool? swUrgenza { get { return swurgenza; } set { swurgenza = value; OnPropertyChanged("swUrgenza"); } }
        public bool? swRichiestaAPagamento { get { return swrichiestaapagamento; } set { swrichiestaapagamento = value; OnPropertyChanged("swRichiestaAPagamento"); } }
        /// <summary>
        /// Always null, so no object-level error is reported and only the per-column messages from
        /// the indexer reach the view.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset to true and then cleared by either failing check, so it
                // reflects the whole object whichever column is asked. For example, asking for
                // "Descrizione" while only NomeContatto is empty returns null but still leaves
                // IsValid false.
                IsValid = true;
                string messaggioerrore = "Campo obbligatorio";
                string risultato = null;
                // Null and empty strings both fail, while a string of spaces passes.
                if (String.IsNullOrEmpty(NomeContatto))
                {
                    IsValid = false;
                    if (columnName == "NomeContatto") risultato = messaggioerrore;
                }
                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") risultato = messaggioerrore;
                }
                return risultato;
            }
        }
        public string DescrizionePriorita { get { return descrizionepriorita; } set { descrizionepriorita = value; OnPropertyChanged("DescrizionePriorita"); } }
        public string DescrizioneStato { get { return descrizionestato; } set { descrizionestato = value; OnPropertyChanged("DescrizioneStato"); } }

        /// <summary>
        /// An auto-property that raises no notification. The view model stores here the
        /// office-hours check result (0, 1 or 2) before the form opens, and InvioRichiesta tests it
        /// for 1.
        /// </summary>
        public int TipoConferma { get; set; }
    }
}
