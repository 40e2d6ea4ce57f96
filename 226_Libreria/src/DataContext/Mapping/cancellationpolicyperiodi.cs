/*
 * Gives each cancellation policy period two parents: the policy it belongs to, through
 * IdCancellationPolicy, and the method it uses, through IdCancellationPolicyMetodi.
 */
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class cancellationpolicyperiodi : IEntityTypeConfiguration<Libreria.Model.cancellationpolicyperiodi>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.cancellationpolicyperiodi> modelBuilder)
        {
            #region Navigation Property
            modelBuilder.HasOne(z => z.cancellationpolicy).WithMany(z => z.cancellationpolicyperiodi).HasForeignKey(z => z.IdCancellationPolicy);
            // Matches the collection and key set in the cancellationpolicymetodi mapping.
            modelBuilder.HasOne(z => z.cancellationpolicymetodi).WithMany(z => z.cancellationpolicyperiodi).HasForeignKey(z => z.IdCancellationPolicyMetodi);
            #endregion;
        }

    }

}
