/*
 * A group record with a nullable IdParent, two nullable sub-account keys and display settings such
 * as colour, image and ordering. The constructor starts its five related collections empty, and
 * each sub-account key can be unset independently.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class gruppimerce
    {
        /// <summary>
        /// All five lists start empty, so a new group can collect rows without a null check.
        /// </summary>
        public gruppimerce()
        {
            this.articoli = new List<articoli>();
            this.promozioniarticoli = new List<promozioniarticoli>();
            this.stampantiruoli = new List<stampantiruoli>();
            this.raccordihotelmovimenti = new List<raccordihotelmovimenti>();
            this.raggruppamentoarticolidettaglio = new List<raggruppamentoarticolidettaglio>();
        }
    
        public int Id { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// IdParent is a nullable int with no navigation of its own in this class, so finding a
        /// parent means looking it up by key.
        /// </summary>
        public Nullable<int> IdParent { get; set; }
        /// <summary>
        /// Sales and purchase sub-accounts, each with bridator own navigation below.
        /// </summary>
        public Nullable<int> SottocontoVendite { get; set; }
        public Nullable<int> SottocontoAcquisti { get; set; }
        public string Sigla { get; set; }
        /// <summary>
        /// swFood and swEscludiPuntiAddebito are Nullable&lt;bool&gt;, so null must be handled as a
        /// third state.
        /// </summary>
        public Nullable<bool> swFood { get; set; }
        public Nullable<bool> swEscludiPuntiAddebito { get; set; }
        public string Colore { get; set; }
        public string Immagine { get; set; }
        /// <summary>
        /// OrdineVenditaBanco and OrdineTablet are separate nullable ints, so a group can have a
        /// place in one ordering and none in the other.
        /// </summary>
        public Nullable<int> OrdineVenditaBanco { get; set; }
        public string sianCategoria { get; set; }
        public Nullable<int> OrdineTablet { get; set; }
        /// <summary>
        /// EnowebIdCategoria and EnowebIdBicchiere are plain nullable ints with no navigation in
        /// this class.
        /// </summary>
        public Nullable<int> EnowebIdCategoria { get; set; }
        public Nullable<int> EnowebIdBicchiere { get; set; }
    
        /// <summary>
        /// Two navigations to the same type, told apart by their suffix so each maps to bridator own
        /// key.
        /// </summary>
        public virtual schedecontabili schedecontabili_SottocontoVendite { get; set; }
        public virtual schedecontabili schedecontabili_SottocontoAcquisti { get; set; }
        public virtual List<articoli> articoli { get; set; }
        public virtual List<promozioniarticoli> promozioniarticoli { get; set; }
        public virtual List<stampantiruoli> stampantiruoli { get; set; }
        public virtual List<raccordihotelmovimenti> raccordihotelmovimenti { get; set; }
        public virtual List<raggruppamentoarticolidettaglio> raggruppamentoarticolidettaglio { get; set; }
    }
}
