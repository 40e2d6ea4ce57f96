/*
 * Maps modellicontabiliconti as a link between a modellicontabili row (IdModellocontabili) and a
 * pianoconti account (IdPianoConti); the first relationship repeats the one declared from the
 * parent side in modellicontabili's configuration.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class modellicontabiliconti : IEntityTypeConfiguration<Model.modellicontabiliconti>
    {
        public void Configure(EntityTypeBuilder<Model.modellicontabiliconti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.modellicontabili).WithMany(z => z.modellicontabiliconti).HasForeignKey(z => z.IdModellocontabili);
            modelBuilder.HasOne(z => z.pianoconti).WithMany(z => z.modellicontabiliconti).HasForeignKey(z => z.IdPianoConti);
        }
    }
}
