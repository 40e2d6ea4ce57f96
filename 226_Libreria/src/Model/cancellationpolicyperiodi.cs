/*
 * Ties a cancellationpolicy to a cancellationpolicymetodi entry for a given number of days in
 * advance.
 */
namespace Libreria.Model
{
    using System;

    public class cancellationpolicyperiodi
    {
        public int Id { get; set; }
        /// <summary>
        /// IdCancellationPolicy is nullable, so a period can exist without a policy, while
        /// GiorniAnticipo and the method key are required ints that read 0 when unset.
        /// </summary>
        public Nullable<int> IdCancellationPolicy { get; set; }
        public int GiorniAnticipo { get; set; }
        public int IdCancellationPolicyMetodi { get; set; }

        public virtual cancellationpolicy cancellationpolicy { get; set; }
        public virtual cancellationpolicymetodi cancellationpolicymetodi { get; set; }
    }
}
