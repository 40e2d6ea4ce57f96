// UcaseString stands on DataSetBase (namespace Serv_DefBase), where the transfers set it; it is
// written beside the other helpers of this folder.
namespace Bridator.Framework.Base.Serv_DefBase
{
    public partial class DataSetBase
    {
        /// <summary>
        /// Whether the text the rows of this data set receive is kept in upper case (on by
        /// default); the transfers turn it off around the fields whose case counts, e.g. an e-mail.
        /// </summary>
        public bool UcaseString { get; set; } = true;
    }
}
