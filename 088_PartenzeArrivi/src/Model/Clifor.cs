namespace PartenzeArrivi.Model
{
    /// <summary>
    /// Customer used as an optional report filter; RagionprineVane goes into the header.
    /// </summary>
    public class Clifor
    {
        public int Id { get; set; }
        /// <summary>
        /// Numeric code separate from Id.
        /// </summary>
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
    }
}
