/*
 * Places a quote history entry between its quote and its commitment lines. The entry belongs to
 * one quote through IdPreventivi and owns many commitment lines through IdPreventiviStorico.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class preventivistorico : IEntityTypeConfiguration<Libreria.Model.preventivistorico>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.preventivistorico> modelBuilder)
        {
            // preventivi and preventiviimpegno configure these same two relations from their own
            // sides, so the keys must match there.
            modelBuilder.HasOne(z => z.preventivi).WithMany(z => z.preventivistorico).HasForeignKey(z => z.IdPreventivi);
            modelBuilder.HasMany(z => z.preventiviimpegno).WithOne(z => z.preventivistorico).HasForeignKey(z => z.IdPreventiviStorico);
        }
    }
}
