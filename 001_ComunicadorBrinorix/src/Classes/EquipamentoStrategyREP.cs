/*
 * Runs the CKREP1.exe program that sits beside this assembly with the given arguments and returns
 * its exit code. Each argument is trimmed and, unless it starts with '/', wrapped in double quotes
 * so a path with spaces stays one argument; e.g. /c and C:\a b.txt become /c "C:\a b.txt". The
 * call blocks until the child process ends.
 */
using System;
using System.Collections;
using System.Diagnostics;
using System.Windows.Forms;

namespace ComunicadorBrinorix.Classes
{
    internal class EquipamentoStrategyREP : EquipamentoStrategy
    {
        public int ExecutaAcaoEquipamento(ArrayList listParametros)
        {
            string parametros = "";
            string strAux;
            string caminhoComunicador = Util.PutSlash(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)) + @"CKREP1.exe";
            Process processoAux = new Process();
            int r;

            try
            {
                processoAux.StartInfo.FileName = caminhoComunicador;
                for (int i = 0; i < listParametros.Count; i++)
                {
                    strAux = listParametros[i].ToString().Trim();
                    if (!strAux[0].Equals('/'))
                    {
                        strAux = '"' + strAux + '"';
                    }
                    parametros += strAux + " ";
                }
                processoAux.StartInfo.Arguments = parametros;                
                processoAux.Start();
                // ExitCode can only be read once the process has exited, hence the wait before
                // reading it.
                processoAux.WaitForExit();
                r = processoAux.ExitCode;
            }
            catch (Exception E)
            {
                throw E;
            }

            return r;
        }
    }
}
