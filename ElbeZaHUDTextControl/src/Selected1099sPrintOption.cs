/*
 * Lists the print choices: nothing, the 1099-S form, or the exemption form.
 */
namespace ElbeZa.HUD.TextControl
{
    public enum Selected1099sPrintOption
    {
        None = 0,
        n1099sForm = 1,
        ExemptionForm = 2
    }
}
