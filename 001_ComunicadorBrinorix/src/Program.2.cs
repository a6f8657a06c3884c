/*
 * Entry point: with no arguments, a FComToPendrive form collects them, and the run goes ahead only
 * if Executar returns true; otherwise each argument is copied into the list. The handler's code
 * becomes the exit code, or 0 when Executar returns false.
 */
using Microsoft.Win32;
using Brarerix.Comunicador373;
using System.Windows.Forms;
using System.Collections;

namespace ComunicadorBrinorix
{
    static class Program
    {
        static int Main(string[] args)
        {
            ArrayList listParam = new ArrayList();
            if (args.Length == 0)
            {
                FComToPendrive formPendrive = new FComToPendrive();
                if (formPendrive.Executar(out listParam))
                    return Classes.TratarParametros.StartTratarParametros(listParam);
            }
            else
            {
                for (int intQtdParam = 0; intQtdParam < args.Length; intQtdParam++)
                    listParam.Add(args[intQtdParam].ToString());
                return Classes.TratarParametros.StartTratarParametros(listParam);
            }
            return 0;
        }
    }
}
