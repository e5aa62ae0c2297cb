// Stand-in for Eval3, a third-party expression evaluator that no registry serves. Only what
// frmSumCurve calls is here.
using System;

namespace Eval3
{
    public enum eParserSyntax
    {
        cSharp,
        Vb
    }

    public class opCode
    {
        public object value()
        {
            throw new NotImplementedException();
        }
    }

    public class Evaluator
    {
        public Evaluator(eParserSyntax syntax, bool caseSensitive)
        {
        }

        public void AddEnvironmentFunctions(object obj)
        {
            throw new NotImplementedException();
        }

        public opCode Parse(string formula)
        {
            throw new NotImplementedException();
        }
    }
}
