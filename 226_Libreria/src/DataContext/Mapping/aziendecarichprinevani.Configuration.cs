/*
 * Ties each aziendecarichprinevani row to one aziende row through IdAziende and to one anagrafica
 * row through IdAnagrafica, and both parents expose a collection of these rows.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;


namespace Libreria.DataContext.Mapping
{
    public class aziendecarichprinevani : IEntityTypeConfiguration<Libreria.Model.aziendecarichprinevani>
    {
        public void Configure(EntityTypeBuilder<Model.aziendecarichprinevani> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.aziendecarichprinevani).HasForeignKey(z => z.IdAziende);
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.aziendecarichprinevani).HasForeignKey(z => z.IdAnagrafica);
        }
    }
}
