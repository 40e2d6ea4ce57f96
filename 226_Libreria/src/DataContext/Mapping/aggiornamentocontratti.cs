/*
 * Sets nothing: the empty Configure leaves aggiornamentocontratti to Entity Framework Core
 * conventions and to any attributes on the model class.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class aggiornamentocontratti : IEntityTypeConfiguration<Libreria.Model.aggiornamentocontratti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.aggiornamentocontratti> modelBuilder)
        {
        }
    }
}
