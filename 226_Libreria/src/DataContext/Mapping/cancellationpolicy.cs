/*
 * Declares the cancellation policy as the parent in five one-to-many links, one per referencing
 * entity. Every child uses a key named IdCancellationPolicy, and each pairs a collection on the
 * policy with a single cancellationpolicy reference on the child.
 */
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class cancellationpolicy : IEntityTypeConfiguration<Libreria.Model.cancellationpolicy>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.cancellationpolicy> modelBuilder)
        {
            // A policy can be referenced by customers, season contracts, bookings and obvitix, all
            // through IdCancellationPolicy.
            modelBuilder.HasMany(z => z.clifor).WithOne(z => z.cancellationpolicy).HasForeignKey(z => z.IdCancellationPolicy);
            modelBuilder.HasMany(z => z.ctrhotelstagioni).WithOne(z => z.cancellationpolicy).HasForeignKey(z => z.IdCancellationPolicy);
            modelBuilder.HasMany(z => z.prenotazioni).WithOne(z => z.cancellationpolicy).HasForeignKey(z => z.IdCancellationPolicy);
            modelBuilder.HasMany(z => z.obvitix).WithOne(z => z.cancellationpolicy).HasForeignKey(z => z.IdCancellationPolicy);
            // The periods mapping declares this link again from the child side with the same
            // navigations and key, so the two must agree.
            modelBuilder.HasMany(z => z.cancellationpolicyperiodi).WithOne(z => z.cancellationpolicy).HasForeignKey(z => z.IdCancellationPolicy);
        }    
    }

}
