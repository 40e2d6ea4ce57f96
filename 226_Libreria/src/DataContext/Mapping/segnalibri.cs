/*
 * Configure adds nothing for segnalibri, so its table, keys and column types all come from EF Core
 * conventions.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class segnalibri : IEntityTypeConfiguration<Libreria.Model.segnalibri>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.segnalibri> modelBuilder)
        {
        }
    }
}
