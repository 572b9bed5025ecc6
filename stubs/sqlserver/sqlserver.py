#!/usr/bin/env python3
"""Stand-in for Microsoft SQL Server, which cannot be had on these machines.

It speaks enough of the TDS protocol for Mono's managed SqlClient (PRELOGIN without encryption,
LOGIN7 with SQL authentication, SQL batches and RPC calls of sp_executesql) and hands storage and
queries to SQLite, one database file per catalog in the data folder. It also answers the SQL Server
Browser query on UDP 1434 so that `.\\SQLExpress` data sources resolve to its TCP port.

    python3 sqlserver.py --data DIR [--port 1433] [--password SA_PASSWORD] [--browser-port 1434]

SQL Server behaviour kept: string comparison ignores case (the default collation); text is
converted to a datetime or bit column's type on insert and update, and a text that is not a date is
refused with SQL Server's conversion error 241; a wrong login gets error 18456.
"""
import argparse, datetime, os, re, socket, socketserver, sqlite3, struct, threading, time

ARGS = None
COLLATION = bytes([0x09, 0x04, 0xD0, 0x00, 0x34])  # Latin1_General_CI_AS
EPOCH = datetime.datetime(1900, 1, 1)
DATE_RE = re.compile(r'^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}(\.\d{1,6})?$')
DATE_FORMATS = ['%Y-%m-%d %H:%M:%S.%f', '%Y-%m-%d %H:%M:%S', '%Y-%m-%dT%H:%M:%S', '%Y-%m-%d %H:%M', '%Y-%m-%d',
                '%Y%m%d', '%m/%d/%Y %I:%M:%S %p', '%m/%d/%Y %H:%M:%S', '%m/%d/%Y', '%d %B %Y', '%B %d, %Y',
                '%d %b %Y', '%b %d, %Y', '%d %B %Y %H:%M:%S', '%B %d, %Y %H:%M:%S']


class SqlError(Exception):
    def __init__(self, number, message, klass=16, state=1):
        super().__init__(message)
        self.number, self.message, self.klass, self.state = number, message, klass, state


# ---------------------------------------------------------------- values and conversions
def to_datetime(text):
    """SQL Server's conversion of a character string to datetime, or error 241."""
    s = text.strip()
    if s == '':
        return EPOCH
    s = re.sub(r'^[A-Za-z]+day,?\s+', '', s)  # a leading weekday name
    for f in DATE_FORMATS:
        try:
            return datetime.datetime.strptime(s, f)
        except ValueError:
            pass
    raise SqlError(241, 'Conversion failed when converting date and/or time from character string.')


def fmt_datetime(d):
    s = d.strftime('%Y-%m-%d %H:%M:%S')
    return s + ('.%03d' % (d.microsecond // 1000) if d.microsecond else '')


CONVERSION_ERROR = threading.local()


def sql_datetime(value):
    if not isinstance(value, str):
        return value
    try:
        return fmt_datetime(to_datetime(value))
    except SqlError as e:
        CONVERSION_ERROR.error = e
        raise


def sql_bit(value):
    if isinstance(value, str):
        v = value.strip().lower()
        if v in ('true', 'false'):
            return 1 if v == 'true' else 0
        try:
            return 1 if float(v) else 0
        except ValueError:
            CONVERSION_ERROR.error = SqlError(245, "Conversion failed when converting the varchar value '%s' to data type bit." % value)
            raise
    return value


class BigInt(int):
    pass


def conv_bigint(b):
    try:
        return BigInt(b)
    except ValueError:
        return b.decode('utf-8', 'replace')


def conv_datetime(b):
    s = b.decode('utf-8', 'replace')
    try:
        return to_datetime(s) if DATE_RE.match(s) else s
    except SqlError:
        return s


def conv_bit(b):
    try:
        return bool(int(b))
    except ValueError:
        return b.decode('utf-8', 'replace')


sqlite3.register_converter('BIGINT', conv_bigint)
sqlite3.register_converter('DATETIME', conv_datetime)
sqlite3.register_converter('BIT', conv_bit)
sqlite3.register_adapter(datetime.datetime, fmt_datetime)
sqlite3.register_adapter(BigInt, int)


# ---------------------------------------------------------------- T-SQL to SQLite
def outside_strings(sql, fn):
    """Applies fn to the parts of sql that are not '...' literals."""
    parts = re.split(r"('(?:[^']|'')*')", sql)
    return ''.join(p if i % 2 else fn(p) for i, p in enumerate(parts))


def translate(sql):
    def code(p):
        p = re.sub(r"(?<![\w'])[Nn](?=')", '', p)
        p = re.sub(r'\[?dbo\]?\.', '', p, flags=re.I)
        p = re.sub(r'\bON\s+\[?PRIMARY\]?', '', p, flags=re.I)
        p = re.sub(r'\(\s*max\s*\)', '', p, flags=re.I)
        p = re.sub(r'\bSCOPE_IDENTITY\s*\(\s*\)', 'last_insert_rowid()', p, flags=re.I)
        p = re.sub(r'\bgetdate\s*\(\s*\)', "strftime('%Y-%m-%d %H:%M:%f','now','localtime')", p, flags=re.I)
        p = re.sub(r'\bisnull\s*\(', 'ifnull(', p, flags=re.I)
        p = re.sub(r'\blen\s*\(', 'length(', p, flags=re.I)
        return p
    return outside_strings(sql, code)


def create_table(sql):
    """CREATE TABLE: identity columns, case-insensitive text columns, triggers for conversions."""
    sql = outside_strings(sql, lambda p: p.replace('[', '').replace(']', ''))
    m = re.match(r'\s*CREATE\s+TABLE\s+(\w+)\s*\((.*)\)\s*;?\s*$', sql, re.I | re.S)
    if not m:
        return sql, []
    table, body = m.group(1), m.group(2)
    cols, depth, cur = [], 0, ''
    for ch in body:
        depth += ch == '('
        depth -= ch == ')'
        if ch == ',' and depth == 0:
            cols.append(cur)
            cur = ''
        else:
            cur += ch
    cols.append(cur)
    out, triggers = [], []
    for c in cols:
        c = re.sub(r'^(\S+\s+\w+)\s+\(', r'\1(', c.strip())
        parts = c.split()
        if len(parts) < 2:
            out.append(c)
            continue
        col, ctype = parts[0], parts[1].lower()
        if re.search(r'IDENTITY\s*\(', c, re.I):
            c = '%s INTEGER PRIMARY KEY AUTOINCREMENT' % col
        elif re.match(r'n?(var)?char|n?text', ctype):
            c = re.sub(r'^(\S+\s+\S+)', r'\1 COLLATE NOCASE', c)
        fn = {'datetime': 'sql_datetime', 'bit': 'sql_bit'}.get(re.sub(r'\(.*', '', ctype))
        if fn:
            for ev in ('INSERT', 'UPDATE OF %s' % col):
                triggers.append(
                    'CREATE TRIGGER "conv_%s_%s_%s" AFTER %s ON %s WHEN typeof(NEW.%s)=\'text\' BEGIN '
                    'UPDATE %s SET %s=%s(NEW.%s) WHERE rowid=NEW.rowid; END'
                    % (table, col, ev.split()[0], ev, table, col, table, col, fn, col))
        out.append(c)
    return 'CREATE TABLE %s (%s)' % (table, ', '.join(out)), triggers


# ---------------------------------------------------------------- databases
def db_path(name):
    return os.path.join(ARGS.data, name.lower() + '.db')


def open_db(name):
    name = name or 'master'
    if name.lower() != 'master' and not os.path.exists(db_path(name)):
        raise SqlError(4060, 'Cannot open database "%s" requested by the login. The login failed.' % name, 11)
    conn = sqlite3.connect(db_path(name), timeout=30, isolation_level=None,
                           detect_types=sqlite3.PARSE_DECLTYPES, check_same_thread=False)
    conn.execute('PRAGMA journal_mode=WAL')
    conn.create_function('sql_datetime', 1, sql_datetime)
    conn.create_function('sql_bit', 1, sql_bit)
    return conn


IN_USE = {}
IN_USE_LOCK = threading.Lock()


class Session:
    def __init__(self, database):
        self.database = database or 'master'
        self.db = open_db(self.database)
        self.use(+1)

    def use(self, step):
        with IN_USE_LOCK:
            key = self.database.lower()
            IN_USE[key] = IN_USE.get(key, 0) + step

    def close(self):
        self.use(-1)
        self.db.close()

    def execute(self, sql, params=()):
        """Runs one statement; returns (columns, rows, rowcount) with columns None for no result set."""
        text = sql.strip().rstrip(';')
        m = re.match(r"IF\s+EXISTS\s*\(\s*SELECT\s+name\s+FROM\s+sys\.databases\s+WHERE\s+name\s*=\s*N?'([^']*)'\s*\)\s*DROP\s+DATABASE\s+\[?(\w+)\]?$", text, re.I | re.S)
        if m:
            if os.path.exists(db_path(m.group(1))):
                self.drop(m.group(2))
            return None, [], -1
        m = re.match(r'DROP\s+DATABASE\s+\[?(\w+)\]?$', text, re.I)
        if m:
            if not os.path.exists(db_path(m.group(1))):
                raise SqlError(3701, "Cannot drop the database '%s', because it does not exist or you do not have permission." % m.group(1))
            self.drop(m.group(1))
            return None, [], -1
        m = re.match(r'CREATE\s+DATABASE\s+\[?(\w+)\]?', text, re.I)
        if m:
            if os.path.exists(db_path(m.group(1))):
                raise SqlError(1801, "Database '%s' already exists. Choose a different database name." % m.group(1))
            open_db('master').close()
            sqlite3.connect(db_path(m.group(1))).close()
            return None, [], -1
        m = re.match(r'USE\s+\[?(\w+)\]?$', text, re.I)
        if m:
            db = open_db(m.group(1))
            self.close()
            self.db, self.database = db, m.group(1)
            self.use(+1)
            return None, [], -1
        triggers = []
        if re.match(r'CREATE\s+TABLE', text, re.I):
            text, triggers = create_table(translate(text))
        else:
            text = translate(text)
        CONVERSION_ERROR.error = None
        try:
            cur = self.db.execute(text, params)
            for t in triggers:
                self.db.execute(t)
            if cur.description is None:
                return None, [], cur.rowcount
            names = [d[0] for d in cur.description]
            rows = cur.fetchall()
            return names, rows, len(rows)
        except sqlite3.Error as e:
            if CONVERSION_ERROR.error is not None:
                raise CONVERSION_ERROR.error
            msg = str(e)
            if 'no such table' in msg:
                raise SqlError(208, "Invalid object name '%s'." % msg.split(':')[-1].strip())
            if 'no such column' in msg:
                raise SqlError(207, "Invalid column name '%s'." % msg.split(':')[-1].strip())
            if 'already exists' in msg:
                raise SqlError(2714, "There is already an object named '%s' in the database." % re.findall(r'table (\S+)', msg)[0] if 'table' in msg else msg)
            raise SqlError(102, msg, 15)

    def drop(self, name):
        for _ in range(20):  # a connection the client has just closed may still be ending
            if not IN_USE.get(name.lower()):
                break
            time.sleep(0.1)
        else:
            raise SqlError(3702, "Cannot drop database \"%s\" because it is currently in use." % name)
        for suffix in ('', '-wal', '-shm'):
            if os.path.exists(db_path(name) + suffix):
                os.remove(db_path(name) + suffix)


# ---------------------------------------------------------------- TDS encoding
def ucs2(s):
    return s.encode('utf-16-le')


def b_varchar(s):
    return bytes([len(s)]) + ucs2(s)


def us_varchar(s):
    return struct.pack('<H', len(s)) + ucs2(s)


def done(token, status, count=0, curcmd=0xC1):
    return struct.pack('<BHHQ', token, status, curcmd, count)


def error_token(e):
    body = struct.pack('<iBB', e.number, e.state, e.klass) + us_varchar(e.message) + b_varchar('WELVELIA') + b_varchar('') + struct.pack('<i', 1)
    return struct.pack('<BH', 0xAA, len(body)) + body


def envchange(kind, new, old=b''):
    body = bytes([kind]) + new + old
    return struct.pack('<BH', 0xE3, len(body)) + body


def column_kind(values):
    kinds = set()
    for v in values:
        if v is None:
            continue
        if isinstance(v, bool):
            kinds.add('bit')
        elif isinstance(v, BigInt) or (isinstance(v, int) and not -2**31 <= v < 2**31):
            kinds.add('bigint')
        elif isinstance(v, int):
            kinds.add('int')
        elif isinstance(v, float):
            kinds.add('float')
        elif isinstance(v, datetime.datetime):
            kinds.add('datetime')
        elif isinstance(v, str) and DATE_RE.match(v):
            kinds.add('datetext')
        else:
            kinds.add('str')
    if kinds == {'datetext'} or kinds == {'datetime', 'datetext'}:
        return 'datetime'
    if len(kinds) == 1:
        return kinds.pop()
    if kinds and kinds <= {'int', 'bigint', 'bit'}:
        return 'bigint'
    return 'str'


TYPEINFO = {'int': b'\x26\x04', 'bigint': b'\x26\x08', 'bit': b'\x68\x01', 'float': b'\x6D\x08', 'datetime': b'\x6F\x08'}


def colmetadata(names, kinds, wide):
    out = struct.pack('<BH', 0x81, len(names))
    for n, k, w in zip(names, kinds, wide):
        ti = TYPEINFO.get(k) or (b'\xE7' + struct.pack('<H', 0xFFFF if w else 8000) + COLLATION)
        out += struct.pack('<IH', 0, 0x0001) + ti + b_varchar(n)
    return out


def encode_value(v, kind, wide):
    if kind == 'str':
        if v is None:
            return b'\xff' * (8 if wide else 2)
        s = v if isinstance(v, str) else (v.decode('utf-8', 'replace') if isinstance(v, bytes) else
                                          fmt_datetime(v) if isinstance(v, datetime.datetime) else str(v))
        data = ucs2(s)
        if wide:
            return struct.pack('<QI', len(data), len(data)) + data + b'\0\0\0\0' if data else struct.pack('<QI', 0, 0)
        return struct.pack('<H', len(data)) + data
    if v is None:
        return b'\x00'
    if kind == 'bit':
        return b'\x01' + bytes([1 if v else 0])
    if kind == 'int':
        return b'\x04' + struct.pack('<i', int(v))
    if kind == 'bigint':
        return b'\x08' + struct.pack('<q', int(v))
    if kind == 'float':
        return b'\x08' + struct.pack('<d', float(v))
    if isinstance(v, str):
        v = to_datetime(v)
    delta = v - EPOCH
    ticks = round((delta.seconds + delta.microseconds / 1e6) * 300)
    return b'\x08' + struct.pack('<iI', delta.days, ticks)


def result_set(names, rows):
    cols = list(zip(*rows)) if rows else [[] for _ in names]
    kinds = [column_kind(c) for c in cols]
    wide = [k == 'str' and any(isinstance(v, str) and len(v) > 4000 for v in c) for k, c in zip(kinds, cols)]
    out = colmetadata(names, kinds, wide)
    for r in rows:
        out += b'\xD1' + b''.join(encode_value(v, k, w) for v, k, w in zip(r, kinds, wide))
    return out


# ---------------------------------------------------------------- TDS decoding of RPC parameters
class Reader:
    def __init__(self, data, pos=0):
        self.data, self.pos = data, pos

    def take(self, n):
        b = self.data[self.pos:self.pos + n]
        self.pos += n
        return b

    def u8(self):
        return self.take(1)[0]

    def u16(self):
        return struct.unpack('<H', self.take(2))[0]

    def u32(self):
        return struct.unpack('<I', self.take(4))[0]

    def plp(self):
        total = struct.unpack('<Q', self.take(8))[0]
        if total == 0xFFFFFFFFFFFFFFFF:
            return None
        out = b''
        while True:
            n = self.u32()
            if n == 0:
                return out
            out += self.take(n)

    def value(self):
        t = self.u8()
        fixed = {0x30: 1, 0x32: 1, 0x34: 2, 0x38: 4, 0x7F: 8, 0x3E: 8, 0x3B: 4, 0x3D: 8, 0x3A: 4, 0x3C: 8, 0x7A: 4}
        if t in fixed:
            raw = self.take(fixed[t])
            return decode_fixed(t, raw)
        if t in (0xE7, 0xA7, 0xAF, 0xEF, 0xA5, 0xAD):
            maxlen = self.u16()
            if t in (0xE7, 0xA7, 0xAF, 0xEF):
                self.take(5)
            if maxlen == 0xFFFF:
                raw = self.plp()
            else:
                n = self.u16()
                raw = None if n == 0xFFFF else self.take(n)
            if raw is None:
                return None
            if t in (0xE7, 0xEF):
                return raw.decode('utf-16-le')
            if t in (0xA7, 0xAF):
                return raw.decode('cp1252')
            return raw
        if t in (0x63, 0x23, 0x22):
            self.u32()
            if t != 0x22:
                self.take(5)
            n = self.u32()
            raw = None if n == 0xFFFFFFFF else self.take(n)
            if raw is None:
                return None
            return raw.decode('utf-16-le' if t == 0x63 else 'cp1252') if t != 0x22 else raw
        if t in (0x6A, 0x6C):
            self.u8()
            self.u8()
            scale = self.u8()
            n = self.u8()
            if n == 0:
                return None
            raw = self.take(n)
            v = int.from_bytes(raw[1:], 'little') / (10 ** scale)
            v = -v if raw[0] == 0 else v
            return int(v) if scale == 0 else v
        if t in (0x29, 0x2A, 0x2B):
            scale = self.u8()
            n = self.u8()
            raw = self.take(n)
            return decode_time(t, scale, raw) if n else None
        if t == 0x28:
            n = self.u8()
            raw = self.take(n)
            return fmt_datetime(datetime.datetime(1, 1, 1) + datetime.timedelta(days=int.from_bytes(raw, 'little'))) if n else None
        # INTN, BITN, FLTN, DATETIMN, MONEYN, GUID
        self.u8()
        n = self.u8()
        if n == 0:
            return None
        raw = self.take(n)
        base = {0x26: {1: 0x30, 2: 0x34, 4: 0x38, 8: 0x7F}, 0x68: {1: 0x32}, 0x6D: {4: 0x3B, 8: 0x3E},
                0x6F: {4: 0x3A, 8: 0x3D}, 0x6E: {4: 0x7A, 8: 0x3C}}.get(t, {}).get(n)
        if base is None:
            return raw.hex()
        return decode_fixed(base, raw)


def decode_fixed(t, raw):
    if t in (0x30,):
        return raw[0]
    if t == 0x32:
        return 1 if raw[0] else 0
    if t in (0x34, 0x38, 0x7F):
        return int.from_bytes(raw, 'little', signed=True)
    if t == 0x3E:
        return struct.unpack('<d', raw)[0]
    if t == 0x3B:
        return struct.unpack('<f', raw)[0]
    if t == 0x3D:
        days, ticks = struct.unpack('<iI', raw)
        return fmt_datetime(EPOCH + datetime.timedelta(days=days, milliseconds=round(ticks * 10 / 3)))
    if t == 0x3A:
        days, mins = struct.unpack('<HH', raw)
        return fmt_datetime(EPOCH + datetime.timedelta(days=days, minutes=mins))
    if t == 0x7A:
        return struct.unpack('<i', raw)[0] / 10000
    if t == 0x3C:
        hi, lo = struct.unpack('<iI', raw)
        return ((hi << 32) | lo) / 10000
    return raw.hex()


def decode_time(t, scale, raw):
    tlen = {0x29: len(raw), 0x2A: len(raw) - 3, 0x2B: len(raw) - 5}[t]
    secs = int.from_bytes(raw[:tlen], 'little') / (10 ** scale)
    if t == 0x29:
        return str(datetime.timedelta(seconds=secs))
    days = int.from_bytes(raw[tlen:tlen + 3], 'little')
    return fmt_datetime(datetime.datetime(1, 1, 1) + datetime.timedelta(days=days, seconds=secs))


def bind_parameters(sql, names, values):
    """Replaces @name with ? (outside literals) and gives the values in order."""
    lookup = {n.lower(): v for n, v in zip(names, values)}
    order = []

    def sub(p):
        def rep(m):
            key = m.group(0).lower()
            if key not in lookup:
                raise SqlError(137, 'Must declare the scalar variable "%s".' % m.group(0), 15)
            order.append(lookup[key])
            return '?'
        return re.sub(r'@\w+', rep, p)
    return outside_strings(sql, sub), order


# ---------------------------------------------------------------- connection handler
class Handler(socketserver.BaseRequestHandler):
    def recv_message(self):
        data, kind = b'', None
        while True:
            head = self.recv_exact(8)
            if head is None:
                return None, None
            kind, status, length = head[0], head[1], struct.unpack('>H', head[2:4])[0]
            body = self.recv_exact(length - 8)
            if body is None:
                return None, None
            data += body
            if status & 0x01:
                return kind, data

    def recv_exact(self, n):
        buf = b''
        while len(buf) < n:
            chunk = self.request.recv(n - len(buf))
            if not chunk:
                return None
            buf += chunk
        return buf

    def send_message(self, payload, kind=0x04):
        size = self.packet_size - 8
        chunks = [payload[i:i + size] for i in range(0, len(payload), size)] or [b'']
        for i, c in enumerate(chunks):
            last = i == len(chunks) - 1
            self.request.sendall(struct.pack('>BBHHBB', kind, 1 if last else 0, len(c) + 8, 0, (i + 1) % 256, 0) + c)

    def handle(self):
        self.packet_size = 4096
        self.session = None
        while True:
            kind, data = self.recv_message()
            if kind is None:
                return
            try:
                if kind == 0x12:
                    self.send_message(self.prelogin())
                elif kind == 0x10:
                    if not self.login(data):
                        return
                elif kind == 0x01:
                    self.send_message(self.batch(data))
                elif kind == 0x03:
                    self.send_message(self.rpc(data))
                elif kind == 0x06:
                    self.send_message(done(0xFD, 0x20))
                elif kind == 0x0E:
                    self.send_message(done(0xFD, 0))
            except (ConnectionError, OSError):
                return

    def finish(self):
        if self.session is not None:
            self.session.close()

    def prelogin(self):
        opts = [(0x00, bytes([15, 0, 0x07, 0xD0, 0, 0])), (0x01, b'\x02'), (0x02, b'\x00'), (0x03, b''), (0x04, b'\x00')]
        head_len = 5 * len(opts) + 1
        head, body = b'', b''
        for tok, val in opts:
            head += struct.pack('>BHH', tok, head_len + len(body), len(val))
            body += val
        return head + b'\xff' + body

    def login(self, data):
        def field(off):
            o, n = struct.unpack('<HH', data[off:off + 4])
            return data[o:o + n * 2]
        self.packet_size = max(512, min(32767, struct.unpack('<I', data[8:12])[0] or 4096))
        user = field(40).decode('utf-16-le')
        password = bytes(((b ^ 0xA5) << 4 & 0xF0) | ((b ^ 0xA5) >> 4) for b in field(44)).decode('utf-16-le')
        database = field(68).decode('utf-16-le')
        if user.lower() != 'sa' or password != ARGS.password:
            e = SqlError(18456, "Login failed for user '%s'." % user, 14)
            self.send_message(error_token(e) + done(0xFD, 0x02, curcmd=0))
            return False
        try:
            self.session = Session(database)
        except SqlError as e:
            self.send_message(error_token(e) + done(0xFD, 0x02, curcmd=0))
            return False
        ack_body = b'\x01' + struct.pack('>I', 0x74000004) + b_varchar('Microsoft SQL Server') + bytes([15, 0, 0x07, 0xD0])
        out = envchange(1, b_varchar(self.session.database), b_varchar('master'))
        out += envchange(7, bytes([5]) + COLLATION, b'\x00')
        out += envchange(2, b_varchar('us_english'), b_varchar(''))
        out += struct.pack('<BH', 0xAD, len(ack_body)) + ack_body
        out += envchange(4, b_varchar(str(self.packet_size)), b_varchar('4096'))
        out += done(0xFD, 0, curcmd=0)
        self.send_message(out)
        return True

    def run(self, sql, params, in_proc):
        token = 0xFF if in_proc else 0xFD
        try:
            names, rows, count = self.session.execute(sql, params)
        except SqlError as e:
            return error_token(e) + done(token, 0x02), False
        out = b''
        if names is not None:
            out += result_set(names, rows)
        status = 0x10 if count >= 0 else 0
        verb = (sql.split() or [''])[0].lower()
        curcmd = {'insert': 0xC3, 'delete': 0xC4, 'update': 0xC5}.get(verb, 0xC1 if names is not None else 0)
        return out + done(token, status, max(count, 0), curcmd), True

    def batch(self, data):
        skip = struct.unpack('<I', data[:4])[0] if len(data) >= 4 else 0
        sql = data[skip:].decode('utf-16-le')
        return self.run(sql, (), False)[0]

    def rpc(self, data):
        skip = struct.unpack('<I', data[:4])[0]
        r = Reader(data, skip)
        n = r.u16()
        proc = 'sp_executesql' if n == 0xFFFF and r.u16() == 10 else r.take(n * 2).decode('utf-16-le') if n != 0xFFFF else 'proc'
        r.u16()
        names, values = [], []
        while r.pos < len(data):
            if data[r.pos] in (0x80, 0xFF):
                break
            nlen = r.u8()
            names.append(r.take(nlen * 2).decode('utf-16-le'))
            r.u8()
            values.append(r.value())
        if proc.lower() != 'sp_executesql' or not values:
            return error_token(SqlError(2812, "Could not find stored procedure '%s'." % proc)) + done(0xFE, 0x02)
        stmt = values[0]
        try:
            sql, ordered = bind_parameters(stmt, names[2:], values[2:])
        except SqlError as e:
            return error_token(e) + done(0xFE, 0x02)
        out, ok = self.run(sql, ordered, True)
        return out + b'\x79' + struct.pack('<i', 0 if ok else 1) + done(0xFE, 0 if ok else 0x02)


class Server(socketserver.ThreadingTCPServer):
    allow_reuse_address = True
    daemon_threads = True


def browser(tcp_port, udp_port):
    sock = socket.socket(socket.AF_INET, socket.SOCK_DGRAM)
    sock.bind(('127.0.0.1', udp_port))
    while True:
        data, addr = sock.recvfrom(1024)
        if not data:
            continue
        if data[0] in (0x02, 0x03) or (data[0] == 0x04 and data[1:].split(b'\0')[0].decode('ascii', 'replace').upper() == 'SQLEXPRESS'):
            text = 'ServerName;%s;InstanceName;SQLEXPRESS;IsClustered;No;Version;15.0.2000.5;tcp;%d;;' % (socket.gethostname().upper(), tcp_port)
            sock.sendto(b'\x05' + struct.pack('<H', len(text)) + text.encode('ascii'), addr)


def main():
    global ARGS
    p = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    p.add_argument('--data', required=True, help='folder of the database files')
    p.add_argument('--port', type=int, default=1433)
    p.add_argument('--password', default='Welvelia1', help="the sa login's password")
    p.add_argument('--browser-port', type=int, default=1434, help='UDP port of the browser answer, 0 for none')
    ARGS = p.parse_args()
    os.makedirs(ARGS.data, exist_ok=True)
    server = Server(('127.0.0.1', ARGS.port), Handler)
    if ARGS.browser_port:
        threading.Thread(target=browser, args=(server.server_address[1], ARGS.browser_port), daemon=True).start()
    print('listening on 127.0.0.1,%d' % server.server_address[1], flush=True)
    server.serve_forever()


if __name__ == '__main__':
    main()
