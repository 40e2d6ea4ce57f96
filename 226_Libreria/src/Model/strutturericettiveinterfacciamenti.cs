/*
 * Per-facility settings for one integration, chosen by the Tipo string. Each outside service has
 * its own group of credential and address fields.
 */
namespace Libreria.Model
{
    public class strutturericettiveinterfacciamenti
    {
        public int Id { get; set; }
        /// <summary>
        /// The facility key is named IdStruttura here, unlike the IdStrutturaRicettiva used by
        /// other facility children.
        /// </summary>
        public int IdStruttura { get; set; }
        public string Tipo { get; set; }
        public string? PrivateKeyPassportScan { get; set; }
        public string? PublicKeyPassportScan { get; set; }
        /// <summary>
        /// POTipo is a nullable int, while the other PO fields are strings.
        /// </summary>
        public int? POTipo { get; set; }
        public string POId { get; set; }
        public string POAlias { get; set; }
        public string POChiaveSegreta { get; set; }
        public string POCredentials { get; set; }
        public string IdURW { get; set; }
        /// <summary>
        /// The numeric owner id is nullable, while the matching user and password are plain
        /// strings.
        /// </summary>
        public int? owneridFacileCheckin { get; set; }
        public string pwdFacileCheckin { get; set; }
        public string userFacileCheckin { get; set; }
        public string authTokenHoau { get; set; }
        public string userIdHoau { get; set; }
        public bool? swTiger { get; set; }
        public string ROIndirizzoIP { get; set; }
        /// <summary>
        /// Address and port are kept apart, and ROPorta is an int? with no range check here.
        /// </summary>
        public int? ROPorta { get; set; }
        public string RVIdHotel { get; set; }
        public string RVDescrizioneHotel { get; set; }
        public virtual strutturericettive strutturericettive { get; set; }
    }
}
