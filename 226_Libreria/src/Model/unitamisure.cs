using System.Collections.Generic;

namespace Libreria.Model
{
    /// <summary>
    /// Unità di misura
    /// </summary>
    public class unitamisure
    {
        ///<summary>Identificativo univoco Unità di misura</summary>
        public int Id { get; set; }

        ///<summary>Codice</summary>
        public string Codice { get; set; }

        ///<summary>Descrizione</summary>
        public string Descrizione { get; set; }

        ///<summary>Tipo misura 1 C(Caratteri) 2 N(Numero)</summary>
        public string TipoMisura { get; set; }

        ///<summary>Numero campi misura</summary>
        public short NumeroMisure { get; set; }

        ///<summary>Descrizione misura 1</summary>
        public string DescrizioneMisura01 { get; set; }

        ///<summary>Descrizione misura 2</summary>
        public string DescrizioneMisura02 { get; set; }

        ///<summary>Descrizione misura 3</summary>
        public string DescrizioneMisura03 { get; set; }

        ///<summary>Unità di misura di default</summary>
        public bool swDefault { get; set; }

        ///<summary>Gestione richiesta numero etichette stampa in base a campi lunghezza, peso</summary>
        public bool? swRichiestaNumeroEtichette { get; set; }



        ////<summary>Articoli WHS</summary>
        public virtual List<articoli> articoli { get; set; }

        ////<summary>Articoli Hotel</summary>
        public virtual List<articoli> articoli_htlIdUnitaMisura { get; set; }

        ////<summary>Distinta base</summary>
        public virtual List<articolidistintabase> articolidistintabase { get; set; }

        ////<summary>Articoli Unità di misura di magazzino</summary>
        public virtual List<articoliunitamisure> articoliunitamisure { get; set; }

        ////<summary>Prezzi netti articoli</summary>
        public virtual List<prezzinettiarticoli> prezzinettiarticoli { get; set; }

        ////<summary>Sconti magazzino</summary>
        public virtual List<scontimagazzino> scontimagazzino { get; set; }

        ////<summary>Movimenti magazzino articoli</summary>
        public virtual List<movimentimagazzinoarticoli> movimentimagazzinoarticoli { get; set; }

        ////<summary>Raccordi Hotel movimenti</summary>
        public virtual List<raccordihotelmovimenti> raccordihotelmovimenti { get; set; }



        /// <summary>
        /// Costruttore
        /// </summary>
        public unitamisure()
        {
            // All eight navigation lists start empty rather than null, so a new unit of measure
            // can be enumerated or added to before it is saved or loaded. The same holds for every
            // list initialised below.
            this.articoli = new List<articoli>();
            // This is a second list of the same entity type as the one above. It stands for a
            // separate relationship, so the mapping has to name bridator own foreign key for each list;
            // otherwise the two collections cannot be told apart.
            this.articoli_htlIdUnitaMisura = new List<articoli>();
            // Each remaining list is the inverse side of a relationship from a table that
            // references this unit. Removing one here means removing it from the mapping as well.
            this.articolidistintabase = new List<articolidistintabase>();
            this.articoliunitamisure = new List<articoliunitamisure>();
            this.prezzinettiarticoli = new List<prezzinettiarticoli>();
            this.scontimagazzino = new List<scontimagazzino>();
            this.movimentimagazzinoarticoli = new List<movimentimagazzinoarticoli>();
            this.raccordihotelmovimenti = new List<raccordihotelmovimenti>();
        }


    }
}
