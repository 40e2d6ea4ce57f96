using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazioni - Addebiti
    /// Tabelle di collegamento: prenotazionicomponenti, prenotazioniaddebiti, servizi, reparti, cassa, gestionepuntiaddebito
    /// </summary>
    public class addebiti
    {
        /// <summary>
        /// ID Unico Tabella Addebiti
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Riferimento al movimento di addebito: prenotazionicomponenti
        /// </summary>
        public int? IdPrenotazioniComponenti { get; set; }
        /// <summary>
        /// Riferimento al movimento di addebito in prenotazioniaddebito
        /// </summary>
        public int? IdPrenotazioniAddebiti { get; set; }
        /// <summary>
        /// Riferimento del tipo di addebito: servizi
        /// </summary>
        public int IdServizi { get; set; }
        /// <summary>
        /// Riferimento del reparto di preparazione: reparti
        /// </summary>
        public int IdReparto { get; set; }
        /// <summary>
        /// Data operazione Tabella Addebiti
        /// </summary>
        public DateTime? DataAddebito { get; set; }
        /// <summary>
        /// Data di erogazione del Servizio Tabella Addebiti
        /// </summary>
        public DateTime DataErogazione { get; set; }
        /// <summary>
        /// Ora di erogazione del Servizio Tabella Addebiti DATA+ORA
        /// </summary>
        public DateTime? DataOraRegistrazione { get; set; }
        /// <summary>
        /// Chi è l'utente che emette l'addebito Tabella Addebiti
        /// </summary>
        public string Utente { get; set; }
        /// <summary>
        /// N° Buono di vendita
        /// </summary>
        public string Buono { get; set; }
        /// <summary>
        /// Quantità dell' articolo Tabella Addebiti
        /// </summary>
        public decimal Quantita { get; set; }
        /// <summary>
        /// Prezzo dell'articolo Tabella Addebiti
        /// </summary>
        public decimal Valore { get; set; }
        /// <summary>
        /// Sconto eventuale Tabella Addebiti
        /// </summary>
        public decimal Sconto { get; set; }
        /// <summary>
        /// Identificativo Pagamento Tabella Addebiti
        /// </summary>
        public string IdentificativoMonetica { get; set; }
        /// <summary>
        /// Pagamento effettuato Tabella Addebiti
        /// </summary>
        public string Addebito { get; set; }
        /// <summary>
        /// Riferimento a Cassa: cassa
        /// </summary>
        public int? IdCassa { get; set; }
        /// <summary>
        /// Riferimento a gestionepuntiaddebito
        /// </summary>
        public int? IdGestionePuntiAddebito { get; set; }
        /// <summary>
        /// Numero di comanda: gestionecucina
        /// </summary>
        public int? Comanda { get; set; }
        /// <summary>
        /// [SWCOMANDASEPARA] Indica se la comanda deve essere stampata separatamente da tutto il resto o meno
        /// </summary>
        public bool? swComandaSepara { get; set; }
        /// <summary>
        /// Indica se escludere o meno la stampa in cucina di una comanda
        /// </summary>
        public bool? swEscludiProduzione { get; set; }
        /// <summary>
        /// Ordine di stampa della comanda
        /// </summary>
        public byte? ComandaOrdine { get; set; }
        /// <summary>
        /// Indica una descrizione variabile dell'articolo
        /// </summary>
        public string DescrizioneVariabile { get; set; }
        /// <summary>
        /// Indica se la porzione è una mezza porzione
        /// </summary>
        public bool? swMezzePorzioni { get; set; }
        /// <summary>
        /// Indica se il servizio deve essere stampato separatamente
        /// </summary>
        public bool? swServizioSepara { get; set; }
        /// <summary>
        /// Riferimento temporaneo per il download dei dati GPA
        /// </summary>
        public string GPATipo { get; set; }
        /// <summary>
        /// Sconto segnalato in percentuale
        /// </summary>
        public decimal? ScontoEvidenziato { get; set; }
        /// <summary>
        /// Data di acquisizione del dato, utilizzato soprattutto per le stampe differite in comanda
        /// </summary>
        public DateTime? DataAcquisizione { get; set; }
        /// <summary>
        /// Indica il riferimento alle carte di appartenenza
        /// </summary>
        public int? IdCarteAddebito { get; set; }
        /// <summary>
        /// Indica se collegare con il precedente
        /// </summary>
        public bool? swComandaSegue { get; set; }
        /// <summary>
        /// ID cliente se stampata comanda supplementare
        /// </summary>
        public int? IdClifor { get; set; }
        /// <summary>
        /// Indica se l'articolo è un omaggio
        /// </summary>
        public bool? swOmaggio { get; set; }
        /// <summary>
        /// Identificativo operazione Enoweb
        /// </summary>
        public int? EnowebIdMovimento { get; set; }
        /// <summary>
        /// Navigations for the Id keys above. articoli is the navigation paired with IdServizi. The
        /// ones marked nullable follow the optional keys.
        /// </summary>
        public virtual prenotazionicomponenti? prenotazionicomponenti { get; set; }
        public virtual prenotazioniaddebiti? prenotazioniaddebiti { get; set; }
        public virtual articoli? articoli { get; set; }
        public virtual reparti? reparti { get; set; }
        public virtual cassa? cassa { get; set; }
        public virtual gestionepuntiaddebito? gestionepuntiaddebito { get; set; }
        public virtual carteaddebito? carteaddebito { get; set; }
        public virtual clifor? clifor { get; set; }
        public virtual List<addebitiannotazioni>? addebitiannotazioni { get; set; }
        public virtual List<telefono>? telefono { get; set; }

        /// <summary>
        /// Collections are created empty so that annotations and phone entries can be added
        /// straight away to a new charge.
        /// </summary>
        public addebiti()
        {
            this.telefono = new List<telefono>();
            this.addebitiannotazioni = new List<addebitiannotazioni>();
        }
    }
}
