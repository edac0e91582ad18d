/*
 * Declares an enum that distinguishes two kinds of form.
 */
namespace LorroTix.QuestionariosCommonObjects
{
    #region [ Enuns ]

    public enum TipoFormulario
    {
        /// <summary>
        /// SubFormulario takes the implicit next value, 1.
        /// </summary>
        PreInscricao = 0, SubFormulario
    }

    #endregion
}
