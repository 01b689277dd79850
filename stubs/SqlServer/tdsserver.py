#!/usr/bin/env python3
"""Stand-in for Microsoft SQL Server, the company database server that PeldeVia reaches through
System.Data.SqlClient. A small TDS 7.4 server on 127.0.0.1 that takes SQL logins and runs the
program's T-SQL on SQLite: each database is a file DATADIR/<name>.db attached as schema `seltavo`
(database `Master` has none). SQL batches, sp_executesql calls, transactions, CREATE/DROP PROCEDURE
and EXEC of stored procedures (their bodies run here: IF/ELSE, BEGIN/END, RETURN, @@ERROR,
@@IDENTITY, SET NOCOUNT), and BACKUP DATABASE to a file (a copy of the SQLite file).
Usage: tdsserver.py DATADIR PORT [DBNAME SCHEMA.sql]   (the schema runs once, when DBNAME is new)"""
import datetime, decimal, os, re, socket, sqlite3, struct, sys, threading

COLLATION = bytes([0x09, 0x04, 0xD0, 0x00, 0x34])          # SQL_Latin1_General_CP1_CI_AS
EPOCH = datetime.datetime(1900, 1, 1)
LOCK = threading.RLock()
DATABASES = {}
DATADIR = '.'


class SqlError(Exception):
    def __init__(self, number, message):
        super().__init__(message)
        self.number = number


# ------------------------------------------------------------------------------------------------
# SQLite side
def parse_datetime(text):
    return datetime.datetime.fromisoformat(text.strip().replace('T', ' '))


def compare_text(left, right):
    """SQL Server's text comparison: case-blind, trailing spaces not counted."""
    left, right = left.rstrip(' ').lower(), right.rstrip(' ').lower()
    return (left > right) - (left < right)


def database(name):
    """One shared SQLite connection per database name; `seltavo` is the attached file."""
    key = (name or 'master').lower()
    with LOCK:
        if key not in DATABASES:
            conn = sqlite3.connect(':memory:', isolation_level=None, check_same_thread=False,
                                   detect_types=sqlite3.PARSE_DECLTYPES)
            conn.create_collation('tsql', compare_text)
            if key != 'master':
                conn.execute('ATTACH DATABASE ? AS seltavo', (os.path.join(DATADIR, key + '.db'),))
                conn.execute('CREATE TABLE IF NOT EXISTS seltavo._procedures '
                             '(name TEXT PRIMARY KEY COLLATE TSQL, params TEXT, body TEXT)')
            conn.create_function('getdate', 0, lambda: datetime.datetime.now().isoformat(' ', 'milliseconds'))
            conn.create_function('len', 1, lambda v: None if v is None else len(str(v).rstrip(' ')))
            for part in ('year', 'month', 'day'):
                conn.create_function(part, 1, lambda v, p=part: None if v is None else getattr(parse_datetime(str(v)), p))
            conn.create_aggregate('avg', 1, Average)
            DATABASES[key] = conn
        return DATABASES[key]


class Average:
    """AVG as SQL Server takes it: over integer values the average is an integer, truncated."""
    def __init__(self):
        self.total, self.count, self.whole = 0, 0, True

    def step(self, value):
        if value is not None:
            value = value if isinstance(value, (int, float)) else float(value)
            self.total, self.count = self.total + value, self.count + 1
            self.whole = self.whole and isinstance(value, int)

    def finalize(self):
        if not self.count:
            return None
        if self.whole:
            return abs(self.total) // self.count * (1 if self.total >= 0 else -1)
        return self.total / self.count


sqlite3.register_converter('decimal_float', lambda b: decimal.Decimal(b.decode()))
for typename in ('datetime', 'date', 'smalldatetime'):
    sqlite3.register_converter(typename, lambda b: parse_datetime(b.decode()))
sqlite3.register_converter('bit', lambda b: bool(int(float(b))))


# ------------------------------------------------------------------------------------------------
# T-SQL text
TOKEN = re.compile(r"(?P<str>N?'(?:[^']|'')*')|(?P<name>\[[^\]]*\])|(?P<var>@@?\w+)|(?P<num>\d+(?:\.\d+)?)"
                   r"|(?P<word>[A-Za-z_#][\w$#]*)|(?P<ws>\s+)|(?P<comment>--[^\n]*)|(?P<op><>|!=|<=|>=|.)", re.S)
STARTERS = {'SELECT', 'INSERT', 'UPDATE', 'DELETE', 'EXEC', 'EXECUTE', 'CREATE', 'DROP', 'BACKUP',
            'IF', 'RETURN', 'BEGIN', 'END', 'ELSE', 'DECLARE'}
TYPES = {'int', 'bigint', 'smallint', 'tinyint', 'bit', 'varchar', 'nvarchar', 'char', 'nchar', 'text',
         'ntext', 'datetime', 'date', 'smalldatetime', 'decimal', 'numeric', 'money', 'float', 'real'}
DATE_LITERAL = re.compile(r"^(\d{1,2})/(\d{1,2})/(\d{4})(?: (\d{1,2}):(\d{2})(?::(\d{2}))?(?: ?([AP]M))?)?$", re.I)


def tokenize(sql):
    return [(m.lastgroup, m.group()) for m in TOKEN.finditer(sql) if m.lastgroup != 'comment']


def words(tokens):
    return [t for k, t in tokens if k != 'ws']


def split_statements(tokens):
    """Splits a batch where a statement keyword starts at the top level."""
    statements, current, depth, cases = [], [], 0, 0
    for i, (kind, text) in enumerate(tokens):
        upper = text.upper() if kind == 'word' else ''
        if text == '(':
            depth += 1
        elif text == ')':
            depth -= 1
        elif upper == 'CASE':
            cases += 1
        elif upper == 'END' and cases:
            cases -= 1
            current.append((kind, text))
            continue
        starts = upper in STARTERS and depth == 0 and not cases
        if upper == 'SET':
            following = words(tokens[i + 1:i + 3])
            starts = bool(following) and following[0].upper() == 'NOCOUNT'
        if starts and words(current):
            head = words(current)[0].upper()
            inner_select = upper == 'SELECT' and (
                words(current)[-1].upper() in ('UNION', 'ALL') or
                (head == 'INSERT' and 'VALUES' not in [w.upper() for w in words(current)]))
            if not inner_select:
                statements.append(current)
                current = []
        if text == ';' and depth == 0:
            statements.append(current)
            current = []
            continue
        current.append((kind, text))
    statements.append(current)
    return [s for s in statements if words(s)]


def next_word(tokens, i):
    for j in range(i, len(tokens)):
        if tokens[j][0] != 'ws':
            return j
    return len(tokens)


def at(tokens, i):
    """The text of token i, or '' past the end."""
    return tokens[i][1] if i < len(tokens) else ''


def balanced(tokens, i):
    """Index of the parenthesis that closes the one at i."""
    depth = 0
    for j in range(i, len(tokens)):
        if tokens[j][1] == '(':
            depth += 1
        elif tokens[j][1] == ')':
            depth -= 1
            if depth == 0:
                return j
    return len(tokens) - 1


def date_literal(text):
    m = DATE_LITERAL.match(text[1:-1])
    if not m:
        return text
    month, day, year, hour, minute, second, half = m.groups()
    hour = int(hour or 0) % 12 + (12 if (half or '').upper() == 'PM' else 0) if half else int(hour or 0)
    value = datetime.datetime(int(year), int(month), int(day), hour, int(minute or 0), int(second or 0))
    return "'" + value.isoformat(' ') + "'"


def rewrite(tokens, variables):
    """T-SQL expression and query forms the program uses, in SQLite's spelling."""
    out, limits, depth, i = [], [], 0, 0
    while i < len(tokens):
        kind, text = tokens[i]
        upper = text.upper()
        previous = next((t for k, t in reversed(out) if k != 'ws'), '')
        if text == '(':
            depth += 1
        elif text == ')':
            if limits and limits[-1][0] == depth:
                out.append(('word', ' LIMIT ' + limits.pop()[1]))
            depth -= 1
        if kind == 'str':
            out.append((kind, date_literal(text.lstrip('Nn'))))
        elif kind == 'var':
            name = upper.lstrip('@').lower() if upper.startswith('@@') else text[1:].lower()
            if name not in variables:
                raise SqlError(137, 'Must declare the scalar variable "%s".' % text)
            out.append(('var', ':' + name.replace('@', '_')))
        elif kind == 'word' and upper == 'ISNULL':
            out.append((kind, 'ifnull'))
        elif kind == 'word' and upper == 'TOP':
            j = next_word(tokens, i + 1)
            count = tokens[j][1] if tokens[j][1] != '(' else tokens[j + 1][1]
            limits.append((depth, count))
            i = j + 1 if tokens[j][1] != '(' else balanced(tokens, j) + 1
            continue
        elif kind == 'word' and upper == 'CAST':
            j = next_word(tokens, i + 1)
            end = balanced(tokens, j)
            inner = tokens[j + 1:end]
            as_at = max(n for n, (k, t) in enumerate(inner) if t.upper() == 'AS')
            target = words(inner[as_at + 1:])[0].lower()
            if target in ('date', 'datetime'):
                out.append(('word', 'date(' if target == 'date' else '('))
                out.extend(rewrite(inner[:as_at], variables))
                out.append(('op', ')'))
                i = end + 1
                continue
            out.append((kind, text))
        elif kind in ('word', 'name') and previous.upper() in (',', 'SELECT', 'DISTINCT') and \
                at(tokens, next_word(tokens, i + 1)) == '=' and \
                at(tokens, next_word(tokens, next_word(tokens, i + 1) + 1)) == '(':
            j = next_word(tokens, next_word(tokens, i + 1) + 1)
            end = balanced(tokens, j)
            out.extend(rewrite(tokens[j:end + 1], variables))
            out.append(('word', ' AS ' + text))
            i = end + 1
            continue
        elif text == '+' and (previous.startswith("'") or at(tokens, next_word(tokens, i + 1)).startswith("'")):
            out.append(('op', '||'))
        else:
            out.append((kind, text))
        i += 1
    while limits:
        out.append(('word', ' LIMIT ' + limits.pop()[1]))
    return out


def create_table(tokens):
    """CREATE TABLE in SQLite's spelling: IDENTITY keys, no filegroup, text columns compared as SQL Server does."""
    sql = ''.join(t for k, t in tokens)
    sql = re.sub(r'\[(\w+)\]', lambda m: m.group(1) if m.group(1).lower() in TYPES else m.group(0), sql)
    sql = re.sub(r'\bint\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)', 'INTEGER PRIMARY KEY AUTOINCREMENT', sql, flags=re.I)
    sql = re.sub(r'\b(decimal|numeric|money)\b', 'decimal_float', sql, flags=re.I)
    sql = re.sub(r'\b(n?varchar|n?char|n?text)\b(\s*\(\s*(\d+|max)\s*\))?', r'\g<0> COLLATE TSQL', sql, flags=re.I)
    sql = re.sub(r'\)\s*ON\s*\[PRIMARY\]', ')', sql, flags=re.I)
    return re.sub(r',\s*\)\s*$', ')', sql.strip())


# ------------------------------------------------------------------------------------------------
# TDS tokens
def b_varchar(text):
    return bytes([len(text)]) + text.encode('utf-16-le')


def us_varchar(text):
    return struct.pack('<H', len(text)) + text.encode('utf-16-le')


def envchange(kind, new, old):
    body = bytes([kind]) + new + old
    return b'\xE3' + struct.pack('<H', len(body)) + body


def done_token(status=0, command=0, count=0, token=0xFD):
    return bytes([token]) + struct.pack('<HHQ', status, command, count)


def message_token(number, text, severity=16, token=0xAA):
    body = struct.pack('<iBB', number, 1, severity) + us_varchar(text) + b_varchar('standin') + \
        b_varchar('') + struct.pack('<i', 1)
    return bytes([token]) + struct.pack('<H', len(body)) + body


def value_kind(value):
    if isinstance(value, bool):
        return 'bit'
    if isinstance(value, int):
        return 'int' if -2 ** 31 <= value < 2 ** 31 else 'bigint'
    if isinstance(value, decimal.Decimal):
        return 'decimal'
    if isinstance(value, float):
        return 'float'
    if isinstance(value, datetime.datetime):
        return 'datetime'
    if isinstance(value, str) and re.match(r'^\d{4}-\d\d-\d\d( \d\d:\d\d:\d\d(\.\d+)?)?$', value):
        return 'datetime'
    return 'nvarchar'


RANK = ['bit', 'int', 'bigint', 'decimal', 'float']


def column_kind(values):
    kinds = {value_kind(v) for v in values if v is not None}
    if not kinds:
        return 'nvarchar'
    if len(kinds) == 1:
        return kinds.pop()
    if kinds <= set(RANK):
        return max(kinds, key=RANK.index)
    return 'nvarchar'


TYPEINFO = {'int': b'\x26\x04', 'bigint': b'\x26\x08', 'float': b'\x6D\x08', 'bit': b'\x68\x01',
            'datetime': b'\x6F\x08', 'decimal': b'\x6A\x11\x26\x04',
            'nvarchar': b'\xE7' + struct.pack('<H', 8000) + COLLATION}


def result_set(names, rows):
    kinds = [column_kind([r[n] for r in rows]) for n in range(len(names))]
    out = b'\x81' + struct.pack('<H', len(names))
    for name, kind in zip(names, kinds):
        out += struct.pack('<IH', 0, 0x0009) + TYPEINFO[kind] + b_varchar(name or '')
    for r in rows:
        out += b'\xD1'
        for kind, v in zip(kinds, r):
            out += encode_value(kind, v)
    return out


def encode_value(kind, v):
    if kind == 'nvarchar':
        if v is None:
            return b'\xFF\xFF'
        data = (v.isoformat(' ') if isinstance(v, datetime.datetime) else str(v)).encode('utf-16-le')
        return struct.pack('<H', len(data)) + data
    if v is None:
        return b'\x00'
    if kind == 'bit':
        return b'\x01' + bytes([1 if v else 0])
    if kind in ('int', 'bigint'):
        return (b'\x04' + struct.pack('<i', int(v))) if kind == 'int' else (b'\x08' + struct.pack('<q', int(v)))
    if kind == 'float':
        return b'\x08' + struct.pack('<d', float(v))
    if kind == 'decimal':
        scaled = int(decimal.Decimal(v).scaleb(4).to_integral_value(decimal.ROUND_HALF_UP))
        return b'\x11' + bytes([scaled >= 0]) + abs(scaled).to_bytes(16, 'little')
    moment = v if isinstance(v, datetime.datetime) else parse_datetime(v)
    delta = moment - EPOCH
    return b'\x08' + struct.pack('<iI', delta.days, round((delta.seconds + delta.microseconds / 1e6) * 300))


# ------------------------------------------------------------------------------------------------
# Running statements
class Session:
    def __init__(self):
        self.db_name = 'master'
        self.nocount = False
        self.identity = None
        self.transaction = 0
        self.owns_transaction = False
        self.out = []

    def end_transaction(self, how):
        """Commits or rolls back the transaction this session began (all sessions share one SQLite connection)."""
        if self.owns_transaction and self.conn.in_transaction:
            self.conn.execute(how)
        self.owns_transaction = False

    @property
    def conn(self):
        return database(self.db_name)

    def variables(self, parameters):
        """A batch's or procedure's variables: its parameters, @@IDENTITY and @@ERROR."""
        variables = {'identity': self.identity, 'error': 0}
        variables.update({k.lstrip('@').lower(): v for k, v in parameters.items()})
        return variables

    def run_batch(self, sql, parameters, in_procedure=False):
        """Runs a batch; returns the response tokens (without the final DONE)."""
        self.out = []
        variables = self.variables(parameters)
        tokens = tokenize(sql)
        first = [w.upper() for w in words(tokens)[:2]]
        if first[:1] == ['CREATE'] and first[1] in ('PROC', 'PROCEDURE'):
            return self.create_procedure(tokens)
        self.run_block(parse_block(split_statements(tokens)), variables, in_procedure)
        return self.out

    def emit(self, data, done=None):
        self.out.append(data)
        if done is not None:
            self.out.append(done)

    def run_block(self, nodes, variables, in_procedure):
        """Runs parsed statements; returns ('return', value) when RETURN ends them."""
        for node in nodes:
            kind = node[0]
            if kind == 'block':
                result = self.run_block(node[1], variables, in_procedure)
            elif kind == 'if':
                result = None
                if self.evaluate(node[1], variables):
                    result = self.run_block([node[2]], variables, in_procedure)
                elif node[3] is not None:
                    result = self.run_block([node[3]], variables, in_procedure)
            elif kind == 'return':
                return ('return', self.evaluate(node[1], variables) if words(node[1]) else 0)
            else:
                self.run_statement(node[1], variables, in_procedure)
                result = None
            if result:
                return result
        return None

    def evaluate(self, tokens, variables):
        sql = 'SELECT ' + ''.join(t for k, t in rewrite(tokens, variables))
        return self.conn.execute(sql, bind(variables)).fetchone()[0]

    def run_statement(self, tokens, variables, in_procedure):
        token = 0xFF if in_procedure else 0xFD
        verb = words(tokens)[0].upper()
        if verb == 'SET':
            self.nocount = words(tokens)[2].upper() == 'ON'
            return
        if verb in ('EXEC', 'EXECUTE'):
            return self.execute_procedure(tokens, variables)
        if verb == 'BACKUP':
            return self.backup(tokens, variables, token)
        if verb == 'DROP' and words(tokens)[1].upper() in ('PROC', 'PROCEDURE'):
            name = procedure_name(tokens[next_word(tokens, next_word(tokens, 0) + 1) + 1:])
            if not self.conn.execute('DELETE FROM seltavo._procedures WHERE name = ?', (name,)).rowcount:
                raise SqlError(3701, "Cannot drop the procedure '%s', because it does not exist or you do not "
                                     "have permission." % name)
            return self.emit(done_token(0, 0, 0, token))
        if verb == 'CREATE' and words(tokens)[1].upper() == 'SCHEMA':
            return self.emit(done_token(0, 0, 0, token))
        if verb == 'CREATE' and words(tokens)[1].upper() == 'TABLE':
            sql = create_table(tokens)
        else:
            sql = ''.join(t for k, t in rewrite(tokens, variables))
            if verb in ('DELETE', 'INSERT') and words(tokens)[1].upper() not in ('FROM', 'INTO'):
                sql = re.sub(r'^\s*(DELETE|INSERT)', lambda m: m.group(1) + (' FROM' if verb == 'DELETE' else ' INTO'), sql, flags=re.I)
        cursor = sql_execute(self.conn, sql, bind(variables))
        if cursor.description:
            rows = cursor.fetchall()
            self.emit(result_set([d[0] for d in cursor.description], rows),
                      done_token(0x10, 0xC1, len(rows), token))
            return
        command = {'INSERT': 0xC3, 'DELETE': 0xC4, 'UPDATE': 0xC5}.get(verb, 0)
        if verb == 'INSERT' and cursor.lastrowid and self.has_identity(sql):
            self.identity = variables['identity'] = cursor.lastrowid
        self.emit(done_token(0x10 if command and not self.nocount else 0, command, max(cursor.rowcount, 0), token))

    def has_identity(self, sql):
        table = re.search(r'INTO\s+(?:\[?seltavo\]?\.)?\[?(\w+)\]?', sql, re.I)
        row = table and self.conn.execute("SELECT sql FROM seltavo.sqlite_master WHERE type = 'table' AND "
                                          "name = ? COLLATE NOCASE", (table.group(1),)).fetchone()
        return bool(row) and 'AUTOINCREMENT' in row[0].upper()

    def create_procedure(self, tokens):
        at = next_word(tokens, next_word(tokens, 0) + 1) + 1
        name = procedure_name(tokens[at:])
        text = ''.join(t for k, t in tokens[at:])
        header, body = re.split(r'\bAS\b', text, maxsplit=1, flags=re.I)
        params = header.split(name.split('.')[-1], 1)[-1].strip(' []\t\r\n')
        try:
            self.conn.execute('INSERT INTO seltavo._procedures VALUES (?, ?, ?)', (name, params, body))
        except sqlite3.IntegrityError:
            raise SqlError(2714, "There is already an object named '%s' in the database." % name)
        return [done_token(0, 0, 0)]

    def execute_procedure(self, tokens, variables):
        at = next_word(tokens, 0) + 1
        rest = tokens[at:]
        name = procedure_name(rest)
        row = self.conn.execute('SELECT params, body FROM seltavo._procedures WHERE name = ?', (name,)).fetchone() \
            if self.db_name != 'master' else None
        if not row:
            raise SqlError(2812, "Could not find stored procedure '%s'." % name)
        declared = [re.match(r'\s*@(\w+)\s+(\w+)\s*(?:\(\s*(\d+)\s*\))?', p).groups()
                    for p in row[0].split(',') if p.strip()]
        arguments = split_arguments(rest[next_word(rest, 0) + len(name_tokens(rest)):])
        inner = self.variables({})
        for n, (pname, ptype, plength) in enumerate(declared):
            if n >= len(arguments):
                raise SqlError(201, "Procedure or function '%s' expects parameter '@%s', which was not supplied."
                               % (name, pname))
            value = self.evaluate(arguments[n], variables)
            if value is not None and ptype.lower() in ('int', 'bigint', 'smallint', 'tinyint', 'bit'):
                value = int(float(value))
            elif value is not None and 'char' in ptype.lower():
                value = str(value)[:int(plength)] if plength else str(value)
            inner[pname.lower()] = value
        saved = self.nocount
        result = self.run_block(parse_block(split_statements(tokenize(row[1]))), inner, True)
        self.nocount = saved
        status = int(result[1] or 0) if result else 0
        self.emit(b'\x79' + struct.pack('<i', status), done_token(0, 0xE0, 0, 0xFE))

    def backup(self, tokens, variables, token):
        text = ''.join(t for k, t in rewrite(tokens, variables))
        m = re.match(r'\s*BACKUP\s+DATABASE\s+(\S+)\s+TO\s+DISK\s*=\s*(.+)$', text, re.I | re.S)
        name, path = (self.evaluate(tokenize(part), variables) if part.startswith(':') or part.startswith("'")
                      else part.strip('[]') for part in (m.group(1), m.group(2).strip()))
        if name.lower() == 'master' or not os.path.exists(os.path.join(DATADIR, name.lower() + '.db')):
            raise SqlError(911, "Database '%s' does not exist. Make sure that the name is entered correctly." % name)
        path = path.replace('\\', '/')
        if os.path.exists(path):
            os.remove(path)
        try:
            database(name).execute('VACUUM seltavo INTO ?', (path,))
        except sqlite3.Error as e:
            raise SqlError(3201, "Cannot open backup device '%s'. %s" % (path, e))
        self.emit(message_token(3014, "BACKUP DATABASE successfully processed.", 0, 0xAB), done_token(0, 0, 0, token))


def bind(variables):
    return {k.replace('@', '_'): (float(v) if isinstance(v, decimal.Decimal) else
                                  v.isoformat(' ') if isinstance(v, datetime.datetime) else v)
            for k, v in variables.items()}


def name_tokens(tokens):
    out = []
    for kind, text in tokens[next_word(tokens, 0):]:
        if kind in ('word', 'name') or text == '.':
            out.append(text)
        else:
            break
    return out


def procedure_name(tokens):
    return 'seltavo.' + name_tokens(tokens)[-1].strip('[]')


def split_arguments(tokens):
    arguments, current, depth = [], [], 0
    for kind, text in tokens:
        depth += text == '('
        depth -= text == ')'
        if text == ',' and depth == 0:
            arguments.append(current)
            current = []
        else:
            current.append((kind, text))
    arguments.append(current)
    arguments = [a for a in arguments if words(a)]
    # named form @param = value: the value is what counts; the order is the procedure's
    return [a[next_word(a, next_word(a, 1) + 1) + 1:] if len(words(a)) > 2 and words(a)[1] == '=' else a
            for a in arguments]


def parse_block(statements):
    """Statements into nodes: ('sql', tokens) ('if', cond, then, else) ('block', nodes) ('return', expr)."""
    nodes, i = [], 0
    while i < len(statements):
        node, i = parse_node(statements, i)
        nodes.append(node)
    return nodes


def parse_node(statements, i):
    statement = statements[i]
    head = words(statement)[0].upper()
    if head == 'BEGIN':
        nodes, i = [], i + 1
        while i < len(statements) and words(statements[i])[0].upper() != 'END':
            node, i = parse_node(statements, i)
            nodes.append(node)
        return ('block', nodes), i + 1
    if head == 'IF':
        condition = statement[next_word(statement, 0) + 1:]
        then, i = parse_node(statements, i + 1)
        otherwise = None
        if i < len(statements) and words(statements[i])[0].upper() == 'ELSE':
            otherwise, i = parse_node(statements, i + 1)
        return ('if', condition, then, otherwise), i
    if head == 'RETURN':
        return ('return', statement[next_word(statement, 0) + 1:]), i + 1
    return ('sql', statement), i + 1


def sql_execute(conn, sql, parameters):
    used = {k: v for k, v in parameters.items() if ':' + k in sql}
    try:
        return conn.execute(sql, used)
    except sqlite3.Error as e:
        text = str(e)
        for pattern, number, message in (
                (r'no such table: (?:\w+\.)?(\w+)', 208, "Invalid object name '%s'."),
                (r'no such column: (\S+)', 207, "Invalid column name '%s'."),
                (r'table (?:\w+\.)?"?(\w+)"? already exists', 2714, "There is already an object named '%s' in the database."),
                (r'UNIQUE constraint failed: (\S+)', 2627, "Violation of PRIMARY KEY constraint. Cannot insert duplicate key %s."),
                (r'NOT NULL constraint failed: (\S+)', 515, "Cannot insert the value NULL into column '%s'.")):
            m = re.search(pattern, text)
            if m:
                raise SqlError(number, message % m.group(1))
        raise SqlError(102, 'Incorrect syntax: %s' % text)


# ------------------------------------------------------------------------------------------------
# TDS messages
def receive(sock, count):
    data = b''
    while len(data) < count:
        chunk = sock.recv(count - len(data))
        if not chunk:
            raise EOFError
        data += chunk
    return data


def read_message(sock):
    payload, first = b'', None
    while True:
        kind, status, length = struct.unpack('>BBH', receive(sock, 8)[:4])
        first = (kind, status) if first is None else first
        payload += receive(sock, length - 8)
        if status & 0x01:
            return first[0], first[1], payload


def send_message(sock, payload, size):
    chunks = [payload[i:i + size - 8] for i in range(0, len(payload), size - 8)] or [b'']
    for n, chunk in enumerate(chunks):
        sock.sendall(struct.pack('>BBHHBB', 0x04, n == len(chunks) - 1, len(chunk) + 8, 0, (n + 1) & 0xFF, 0) + chunk)


def finish(tokens, final):
    """Sets the MORE flag on every DONE-type token but the last, and ends with `final`."""
    out = b''
    for t in tokens:
        if t[:1] in (b'\xFD', b'\xFE', b'\xFF') and len(t) == 13:
            t = t[:1] + struct.pack('<H', struct.unpack_from('<H', t, 1)[0] | 0x01) + t[3:]
        out += t
    return out + final


def skip_headers(payload):
    return payload[struct.unpack_from('<I', payload, 0)[0]:]


def login(payload, session):
    fields = {}
    for n, name in enumerate(('host', 'user', 'password', 'app', 'server', 'extension', 'library', 'language', 'database')):
        offset, length = struct.unpack_from('<HH', payload, 36 + 4 * n)
        fields[name] = payload[offset:offset + 2 * length]
    user = fields['user'].decode('utf-16-le')
    size = struct.unpack_from('<I', payload, 8)[0]
    if not user:
        return size, message_token(18452, 'Login failed. The login is from an untrusted domain and cannot be used '
                                          'with Windows authentication.', 14) + done_token(0x02)
    session.db_name = fields['database'].decode('utf-16-le') or 'master'
    ack = bytes([1, 0x74, 0, 0, 4]) + b_varchar('Microsoft SQL Server') + bytes([10, 50, 6, 64])
    return size, (envchange(1, b_varchar(session.db_name), b_varchar('master')) +
                  envchange(7, bytes([5]) + COLLATION, b'\x00') + b'\xAD' + struct.pack('<H', len(ack)) + ack +
                  envchange(4, b_varchar(str(size)), b_varchar('4096')) + done_token())


class Reader:
    def __init__(self, data):
        self.data, self.at = data, 0

    def take(self, count):
        self.at += count
        return self.data[self.at - count:self.at]

    def number(self, fmt):
        return struct.unpack('<' + fmt, self.take(struct.calcsize(fmt)))[0]

    def done(self):
        return self.at >= len(self.data)


def read_parameter(reader):
    """One RPC parameter: name, status, TYPE_INFO and value, for the types SqlClient sends."""
    name = reader.take(2 * reader.number('B')).decode('utf-16-le')
    reader.number('B')
    kind = reader.number('B')
    if kind in (0x26, 0x68, 0x6D, 0x6F):
        reader.number('B')
        data = reader.take(reader.number('B'))
        if not data:
            return name, None
        if kind == 0x26:
            return name, int.from_bytes(data, 'little', signed=True)
        if kind == 0x68:
            return name, bool(data[0])
        if kind == 0x6D:
            return name, struct.unpack('<d' if len(data) == 8 else '<f', data)[0]
        days, ticks = struct.unpack('<iI', data)
        return name, EPOCH + datetime.timedelta(days=days, seconds=ticks / 300)
    if kind in (0x6A, 0x6C):
        reader.take(3)
        scale = reader.data[reader.at - 1]
        data = reader.take(reader.number('B'))
        if not data:
            return name, None
        value = decimal.Decimal(int.from_bytes(data[1:], 'little')).scaleb(-scale)
        return name, value if data[0] else -value
    if kind in (0xE7, 0xEF, 0xA7, 0xAF, 0xA5, 0xAD):
        maximum = reader.number('H')
        if kind not in (0xA5, 0xAD):
            reader.take(5)
        if maximum == 0xFFFF:
            total, data = reader.number('Q'), b''
            if total == 0xFFFFFFFFFFFFFFFF:
                return name, None
            while True:
                chunk = reader.number('I')
                if not chunk:
                    break
                data += reader.take(chunk)
        else:
            length = reader.number('H')
            if length == 0xFFFF:
                return name, None
            data = reader.take(length)
        if kind in (0xE7, 0xEF):
            return name, data.decode('utf-16-le')
        return name, data.decode('cp1252') if kind in (0xA7, 0xAF) else data
    raise SqlError(8016, 'The incoming RPC parameter of type 0x%02x is not supported here.' % kind)


def parse_rpc(payload):
    """The RPC requests of one message: (procedure name, [(parameter, value)...])."""
    reader, calls = Reader(payload), []
    while not reader.done():
        length = reader.number('H')
        name = {10: 'sp_executesql'}.get(reader.number('H'), '?') if length == 0xFFFF \
            else reader.take(2 * length).decode('utf-16-le')
        reader.number('H')
        values = []
        while not reader.done() and reader.data[reader.at] not in (0x80, 0xFF):
            values.append(read_parameter(reader))
        reader.take(1)
        calls.append((name, values))
    return calls


def serve(sock):
    session, size = Session(), 4096
    try:
        while True:
            kind, status, payload = read_message(sock)
            with LOCK:
                if status & 0x08:
                    session.end_transaction('ROLLBACK')
                    session.nocount = False
                if kind == 0x12:
                    options = [(0, bytes([10, 50, 6, 64, 0, 0])), (1, b'\x02'), (2, b'\x00'), (3, b''), (4, b'\x00')]
                    head, body, offset = b'', b'', 5 * len(options) + 1
                    for option, data in options:
                        head += struct.pack('>BHH', option, offset + len(body), len(data))
                        body += data
                    reply = head + b'\xFF' + body
                elif kind == 0x10:
                    size, reply = login(payload, session)
                elif kind == 0x01:
                    reply = respond(session, lambda: session.run_batch(skip_headers(payload).decode('utf-16-le'), {}), 0xFD)
                elif kind == 0x03:
                    reply = b''
                    for name, values in parse_rpc(skip_headers(payload)):
                        def call():
                            if name != 'sp_executesql':
                                raise SqlError(2812, "Could not find stored procedure '%s'." % name)
                            return session.run_batch(values[0][1], dict(values[2:]))
                        reply += respond(session, call, 0xFF) + b'\x79' + struct.pack('<i', 0) + done_token(0, 0xE0, 0, 0xFE)
                elif kind == 0x0E:
                    request = struct.unpack_from('<H', skip_headers(payload), 0)[0]
                    descriptor = bytes([8]) + struct.pack('<Q', 0x1000 + session.transaction)
                    if request == 5:
                        session.transaction += 1
                        if not session.conn.in_transaction:
                            session.conn.execute('BEGIN')
                            session.owns_transaction = True
                        reply = envchange(8, bytes([8]) + struct.pack('<Q', 0x1000 + session.transaction), b'\x00')
                    else:
                        session.end_transaction('COMMIT' if request == 7 else 'ROLLBACK')
                        reply = envchange(9 if request == 7 else 10, b'\x00', descriptor)
                    reply += done_token()
                else:
                    reply = done_token(0x20)
            send_message(sock, reply, size)
    except (EOFError, ConnectionError):
        pass
    finally:
        with LOCK:
            session.end_transaction('ROLLBACK')
        sock.close()


def respond(session, work, token):
    try:
        return finish(work(), done_token(0, 0, 0, token))
    except Exception as e:
        number = e.number if isinstance(e, SqlError) else 50000
        print('error %d: %s' % (number, e), file=sys.stderr, flush=True)
        return finish(session.out, message_token(number, str(e)) + done_token(0x02, 0, 0, token))


def main():
    global DATADIR
    DATADIR = sys.argv[1]
    os.makedirs(DATADIR, exist_ok=True)
    if len(sys.argv) > 4 and not os.path.exists(os.path.join(DATADIR, sys.argv[3].lower() + '.db')):
        session = Session()
        session.db_name = sys.argv[3]
        with open(sys.argv[4], encoding='utf-8-sig') as schema:
            for batch in re.split(r'^\s*GO\s*$', schema.read(), flags=re.M | re.I):
                if words(tokenize(batch)):
                    session.run_batch(batch, {})
    server = socket.socket()
    server.setsockopt(socket.SOL_SOCKET, socket.SO_REUSEADDR, 1)
    server.bind(('127.0.0.1', int(sys.argv[2])))
    server.listen(16)
    while True:
        client, _ = server.accept()
        threading.Thread(target=serve, args=(client,), daemon=True).start()


if __name__ == '__main__':
    main()
