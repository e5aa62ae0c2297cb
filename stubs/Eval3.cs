// Stand-in for Eval3, a third-party expression evaluator that no registry serves. Only what
// frmSumCurve calls is here: a formula in Visual Basic syntax with numbers, strings in double
// quotes, True, False, + - * / ^, parentheses, = <> < > <= >=, Not, And, Or, and calls of the
// public functions of the objects handed to AddEnvironmentFunctions. As in Visual Basic, ^ comes
// before unary minus, which comes before * /, then + -, comparisons, Not, And, Or; operators of
// one level go from left to right.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text.RegularExpressions;

namespace Eval3
{
    public enum eParserSyntax
    {
        cSharp,
        Vb
    }

    public class opCode
    {
        private readonly object result;

        internal opCode(object result)
        {
            this.result = result;
        }

        public object value()
        {
            return result;
        }
    }

    public class Evaluator
    {
        private readonly List<object> environment = new List<object>();
        private List<string> tokens;
        private int pos;

        /// <summary>
        /// Both arguments are ignored in this stub, which always reads Visual Basic syntax and
        /// matches keywords and function names in any case. Eval3 uses them to choose the syntax
        /// and whether names are case sensitive.
        /// </summary>
        public Evaluator(eParserSyntax syntax, bool caseSensitive)
        {
        }

        public void AddEnvironmentFunctions(object obj)
        {
            environment.Add(obj);
        }

        /// <summary>Evaluates the formula; a formula it cannot read throws.</summary>
        public opCode Parse(string formula)
        {
            tokens = Regex.Matches(formula, @"(\d+\.?\d*|\.\d+)(E[+-]?\d+)?|""[^""]*""|[A-Z_]\w*|<>|<=|>=|\S", RegexOptions.IgnoreCase)
                .Cast<Match>().Select(m => m.Value).ToList();
            pos = 0;
            object result = Or();
            if (pos < tokens.Count) throw new FormatException("Unexpected " + tokens[pos]);
            return new opCode(result);
        }

        private bool Take(string token)
        {
            if (pos >= tokens.Count || !string.Equals(tokens[pos], token, StringComparison.OrdinalIgnoreCase)) return false;
            pos++;
            return true;
        }

        private object Or()
        {
            object a = And();
            while (Take("Or")) a = Bool(a) | Bool(And());
            return a;
        }

        private object And()
        {
            object a = Not();
            while (Take("And")) a = Bool(a) & Bool(Not());
            return a;
        }

        private object Not()
        {
            return Take("Not") ? !Bool(Not()) : Compare();
        }

        private object Compare()
        {
            object a = Sum();
            for (string op; (op = new[] { "=", "<>", "<=", ">=", "<", ">" }.FirstOrDefault(Take)) != null;)
            {
                object b = Sum();
                int c = a is string || b is string ? string.CompareOrdinal(Convert.ToString(a, CultureInfo.InvariantCulture), Convert.ToString(b, CultureInfo.InvariantCulture)) : Num(a).CompareTo(Num(b));
                a = op == "=" ? c == 0 : op == "<>" ? c != 0 : op == "<=" ? c <= 0 : op == ">=" ? c >= 0 : op == "<" ? c < 0 : c > 0;
            }
            return a;
        }

        private object Sum()
        {
            object a = Product();
            for (string op; (op = new[] { "+", "-" }.FirstOrDefault(Take)) != null;)
                a = op == "+" ? Num(a) + Num(Product()) : Num(a) - Num(Product());
            return a;
        }

        private object Product()
        {
            object a = Unary(Power);
            for (string op; (op = new[] { "*", "/" }.FirstOrDefault(Take)) != null;)
                a = op == "*" ? Num(a) * Num(Unary(Power)) : Num(a) / Num(Unary(Power));
            return a;
        }

        /// <summary>Unary minus and plus; after ^ they sign the exponent alone, as in 2 ^ -2.</summary>
        private object Unary(Func<object> operand)
        {
            return Take("-") ? -Num(Unary(operand)) : Take("+") ? Num(Unary(operand)) : operand();
        }

        private object Power()
        {
            object a = Atom();
            while (Take("^")) a = Math.Pow(Num(a), Num(Unary(Atom)));
            return a;
        }

        private object Atom()
        {
            if (pos >= tokens.Count) throw new FormatException("The formula ends too early");
            string t = tokens[pos++];
            if (t == "(")
            {
                object a = Or();
                Expect(")");
                return a;
            }
            if (t[0] == '"') return t.Substring(1, t.Length - 2);
            if (char.IsDigit(t[0]) || t[0] == '.') return double.Parse(t, NumberStyles.Float, CultureInfo.InvariantCulture);
            if (string.Equals(t, "True", StringComparison.OrdinalIgnoreCase)) return true;
            if (string.Equals(t, "False", StringComparison.OrdinalIgnoreCase)) return false;
            if (char.IsLetter(t[0]) || t[0] == '_') return Call(t);
            throw new FormatException("Unexpected " + t);
        }

        /// <summary>Calls the environment function of that name (any case) that takes as many arguments.</summary>
        private object Call(string name)
        {
            var args = new List<object>();
            if (Take("(") && !Take(")"))
            {
                do args.Add(Or()); while (Take(","));
                Expect(")");
            }
            foreach (object env in environment)
            {
                var method = env.GetType().GetMethods().FirstOrDefault(m => string.Equals(m.Name, name, StringComparison.OrdinalIgnoreCase) && m.GetParameters().Length == args.Count);
                if (method != null)
                    return method.Invoke(env, method.GetParameters().Select((p, i) => Convert.ChangeType(args[i], p.ParameterType, CultureInfo.InvariantCulture)).ToArray());
            }
            throw new MissingMethodException("No function " + name + " with " + args.Count + " arguments");
        }

        private void Expect(string token)
        {
            if (!Take(token)) throw new FormatException("Expected " + token);
        }

        private static double Num(object a)
        {
            return Convert.ToDouble(a, CultureInfo.InvariantCulture);
        }

        private static bool Bool(object a)
        {
            return Convert.ToBoolean(a, CultureInfo.InvariantCulture);
        }
    }
}
