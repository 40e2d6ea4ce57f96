/*
 * Row tying a stampanti entry, through the required IdStampante, to optional IdRisorsa,
 * IdGruppoMerceologico and IdArticolo keys that pair with navigation properties, and to a group of
 * RT options. IdStrutturaRicettiva and Sezionale are bare values with no navigation, and a new
 * instance starts with an empty documentimagazzino list.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class stampantiruoli
    {
        public int Id { get; set; }
        public string Tipo { get; set; }
        public string Descrizione { get; set; }
        public int IdStampante { get; set; }
        public Nullable<int> IdRisorsa { get; set; }
        public Nullable<int> IdGruppoMerceologico { get; set; }
        public Nullable<int> IdArticolo { get; set; }
        /// <summary>
        /// IdAccessi is a string while the other Id fields are ints, and it has no navigation
        /// property here.
        /// </summary>
        public string IdAccessi { get; set; }
        public string TipoDocumentoMagazzino { get; set; }
        /// <summary>
        /// DaPuntoAddebito and APuntoAddebito are separate nullable ints, and nothing here orders
        /// or checks them against each other.
        /// </summary>
        public Nullable<int> DaPuntoAddebito { get; set; }
        public Nullable<int> APuntoAddebito { get; set; }
        public Nullable<bool> swPiattoFreddo { get; set; }
        public Nullable<int> IdStrutturaRicettiva { get; set; }
        public Nullable<int> Sezionale { get; set; }
        public string RTTipo { get; set; }
        public string RTModello { get; set; }
        /// <summary>
        /// RTIndirizzoIP and RTPorta are plain strings, so the address and port are not parsed or
        /// checked when set.
        /// </summary>
        public string RTIndirizzoIP { get; set; }
        public string RTPorta { get; set; }
        /// <summary>
        /// RTNumeroCopie is a nullable int with no range check, so zero, negative or null values
        /// are all accepted here.
        /// </summary>
        public Nullable<int> RTNumeroCopie { get; set; }
        public Nullable<bool> RTStampaQuantita { get; set; }
        public Nullable<bool> RTXml70 { get; set; }
        public Nullable<bool> RTArrotondamento { get; set; }
        public string RTMatricola { get; set; }
        public Nullable<bool> RTswRidotto { get; set; }
        public Nullable<bool> RTswPausaCopiaInterna { get; set; }
        public string TipoDocumentoAPP { get; set; }
        public Nullable<bool> RTswNativo { get; set; }

        public virtual stampanti stampanti { get; set; }
        public virtual risorse risorse { get; set; }
        public virtual gruppimerce gruppimerce { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual List<documentimagazzino> documentimagazzino { get; set; }

        public stampantiruoli()
        {
            this.documentimagazzino = new List<documentimagazzino>();
        }
    }
}
