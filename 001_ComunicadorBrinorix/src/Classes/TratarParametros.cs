/*
 * Turns the program arguments into a token list, finds the /nr serial number, picks an equipment
 * strategy from it and hands the tokens to that strategy, returning its code as the process
 * result. ExecutarComunicador calls GetParametros to tokenize, then scans for /WEB to silence
 * dialogs through the static exibirAlertas flag, which EquipamentoStrategyREP3 also reads. Only
 * after that does it check the serial and call VerificaTipoEquipamento. Exceptions from any step
 * are shown while alerts are on and reported as ERRO_PARAM_INVALIDO.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using System.Collections;

namespace ComunicadorBrinorix.Classes
{
    internal class TratarParametros
    {
        private string[] parametros;
        /// <summary>
        /// Static and shared with EquipamentoStrategyREP3; ExecutarComunicador clears it when any
        /// argument contains /WEB.
        /// </summary>
        public static bool exibirAlertas = true;

        public TratarParametros(string[] parametros)
        {
            this.parametros = parametros;
        }

        private ContextEquipamento equipamento;
        

        /// <summary>
        /// Expects at least ten leading digits: five for the company code and five for the series
        /// number. For "00008002430000001" that gives company 8 and series 243, which is
        /// BrinorixREPII.
        /// </summary>
        internal TipoEquipamento VerificaTipoEquipamento(string numEquipamento)
        {
            int empresa;
            int serie;
            // Substring throws when the number has fewer than 10 characters; ExecutarComunicador
            // calls this only after confirming a length of 17.
            if (!Int32.TryParse(numEquipamento.Substring(0, 5), out empresa))
            {
                return TipoEquipamento.Invalido;
            }

            if (!Int32.TryParse(numEquipamento.Substring(5, 5), out serie))
            {
                return TipoEquipamento.Invalido;
            }

            switch (empresa)
            {
                case 8:
                    // && binds tighter than ||, so series 99902 qualifies on its own, as does any
                    // series from 242 to 246. The three ranges for company 8 don't overlap, so
                    // their order does not change the result.
                    if (serie >= 242 && serie <= 246 || serie == 99902)
                    {
                        return TipoEquipamento.BrinorixREPII;
                    }

                    if (serie >= 389 && serie <= 394)
                    {
                        return TipoEquipamento.BrinorixREP3;
                    }

                    if (serie >= 19 && serie <= 23)
                    {
                        return TipoEquipamento.BrinorixREP;
                    }

                    return TipoEquipamento.Invalido;

                case 373:
                    if (serie >= 17 && serie <= 26 || serie == 99902)
                    {
                        return TipoEquipamento.BrinorixREPII;
                    }
                    else
                    {
                        // Under company 373, every series outside 17 to 26 that is not 99902 falls
                        // back to Brinorix373 rather than Invalido.
                        return TipoEquipamento.Brinorix373;
                    }

                // These company codes map to a type whatever the series is; e.g. a number starting
                // 00000 gives BrinorixREP3.
                case 12345:
                    return TipoEquipamento.BrinorixREPII;

                case 23456:
                    return TipoEquipamento.BrinorixREP3;

                case 0:
                    return TipoEquipamento.BrinorixREP3;

                default:
                    return TipoEquipamento.Invalido;
            }          
        }

        internal void GetParametros(string[] parametros, ArrayList listParametros)
        {
            string listaParam = Util.ConvertStringArrayToString(parametros);
            bool existeAspa = (listaParam.IndexOf("\"", 0) == -1 ? false : true);

            string[] parAux;

            // With quotes present, the joined text gets ';' before each /switch and after the
            // first token, and the quotes then also become ';', so quoted text keeps its spaces.
            // For example, /c "a b" /nrX becomes /c; ;a b; ;/nrX, which yields /c, a b and /nrX
            // once the blank pieces are dropped.
            if (existeAspa)
            {
                listaParam = Util.ConvertStringArrayToString(listaParam.Split(' '), true);
                listaParam = listaParam.Replace('"', ';');
                parAux = listaParam.Split(';');
            }
            else
            {
                parAux = parametros;
            }

            for (int i = 0; i < parAux.Length; i++)
            {               
                // Each entry is trimmed and empty ones are dropped, so listParametros never holds
                // blanks.
                listaParam = parAux[i].Trim();
                if (!string.IsNullOrEmpty(listaParam))
                {                    
                    listParametros.Add(listaParam);
                }
            }
        }

        public int ExecutarComunicador()
        {
            int posNR = -1;
            string nrSerieComp;
            string aux;
            ArrayList arrayParametros = new ArrayList();

            try
            {
                // Fewer than two arguments cannot hold both a command and /nr.
                if (parametros == null || parametros.Length < 2)
                {
                    return RetornoDefs.ERRO_PARAM_INVALIDO;
                }
                             
                GetParametros(parametros, arrayParametros);                              

                for (int i = 0; i < arrayParametros.Count; i++)
                {
                    if (arrayParametros[i].ToString().ToUpper().Contains("/WEB"))
                    {
                        TratarParametros.exibirAlertas = false;
                        break;
                    }
                }

                for (int i = 0; i < arrayParametros.Count; i++)
                {
                    // Takes the first entry containing /NR in any case. That entry must also start
                    // with /NR, or the call fails with ERRO_CMD_EQUIPAMENTO.
                    if (arrayParametros[i].ToString().ToUpper().Contains("/NR"))
                    {
                        posNR = i;
                        break;
                    }
                }

                if (posNR == -1)
                {
                    return RetornoDefs.ERRO_CMD_EQUIPAMENTO;
                }

                nrSerieComp = arrayParametros[posNR].ToString();

                nrSerieComp = nrSerieComp.TrimStart();
                aux = nrSerieComp.Substring(0, 3);
                if (aux.ToUpper() != "/NR")
                {
                    return RetornoDefs.ERRO_CMD_EQUIPAMENTO;
                }

                nrSerieComp = nrSerieComp.TrimEnd();
                // Keeps what follows the prefix, with spaces trimmed: "/nr 00008002430000001" and
                // "/nr00008002430000001" both give the 17 characters required below.
                nrSerieComp =
                    nrSerieComp.Substring(3, (nrSerieComp.Length) - 3).TrimStart();

                if (nrSerieComp.Length != 17)
                {
                    return RetornoDefs.ERRO_NUM_EQUIPAMENTO_INVALIDO;
                }

                switch (VerificaTipoEquipamento(nrSerieComp)) {                    
                    case TipoEquipamento.BrinorixREP:
                        equipamento = new ContextEquipamento(new EquipamentoStrategyREP());
                        break;
                    case TipoEquipamento.Brinorix373:
                        equipamento = new ContextEquipamento(new EquipamentoStrategy373());
                        break;
                    case TipoEquipamento.BrinorixREPII:
                        equipamento = new ContextEquipamento(new EquipamentoStrategyREPII());
                        break;
                    case TipoEquipamento.BrinorixREP3:
                        equipamento = new ContextEquipamento(new EquipamentoStrategyREP3());
                        break;
                    default:
                        return RetornoDefs.ERRO_NUM_EQUIPAMENTO_INVALIDO;
                }


                // The whole token list, /nr included, is passed on, and each strategy parses it
                // itself.
                return equipamento.ExecutaAcaoEquipamento(arrayParametros);
            }
            catch (Exception E)
            {
                // Any exception, including one coming from the strategy, is shown while alerts are
                // on and returned as ERRO_PARAM_INVALIDO.
                if (exibirAlertas)
                    MessageBox.Show(E.Message, "Comunicador Brinorix", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return RetornoDefs.ERRO_PARAM_INVALIDO;
            }            
        }        
    }
}
