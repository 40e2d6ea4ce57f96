namespace LibreriaHotel.Model.PassportScan
{
    /// <summary>
    /// Login request body. Field names are lowercase with underscores because they must match the
    /// external service's JSON keys exactly.
    /// </summary>
    public class Login
    {
        public string public_key { get; set; }
        public string signature { get; set; }
        /// <summary>
        /// Kept as a string, so bridator formatting is decided by whoever fills it in.
        /// </summary>
        public string time { get; set; }
        public string product_key { get; set; }
    }
}
