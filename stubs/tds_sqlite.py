#!/usr/bin/env python3
"""Stand-in for Microsoft SQL Server, which can't be had here; not the real server.

It speaks just enough TDS 7.4 on 127.0.0.1 for System.Data.SqlClient (prelogin without
encryption, login, SQL batches, sp_executesql calls) and hands every statement to SQLite,
which does the SQL work. Result columns come back as nvarchar.

Usage: python3 stubs/tds_sqlite.py DATABASE_FILE [SQL_FILE ...]
A new DATABASE_FILE is made from src/schema.sql, then each SQL_FILE is run on it.
"""
import os
import socketserver
import sqlite3
import struct
import sys

SCHEMA = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', 'src', 'schema.sql')
PORT = 1433
COLLATION = bytes([0x09, 0x04, 0xD0, 0x00, 0x34])  # SQL_Latin1_General_CP1_CI_AS
NVARCHAR = 0xE7


def b_varchar(text):
    data = text.encode('utf-16-le')
    return bytes([len(data) // 2]) + data


def us_varchar(text):
    data = text.encode('utf-16-le')
    return struct.pack('<H', len(data) // 2) + data


def token(kind, body):
    return struct.pack('<BH', kind, len(body)) + body


def envchange(kind, new, old=b'\x00'):
    return token(0xE3, bytes([kind]) + new + old)


def done(status, count=-1, command=0):
    if count >= 0:
        status |= 0x10  # DONE_COUNT
    return struct.pack('<BHHQ', 0xFD, status, command, max(count, 0))


def error(message):
    body = struct.pack('<iBB', 50000, 1, 16) + us_varchar(message) + b_varchar('stand-in')
    return token(0xAA, body + b_varchar('') + struct.pack('<i', 1)) + done(0x02)


class Connection(socketserver.BaseRequestHandler):
    def receive(self, size):
        data = b''
        while len(data) < size:
            part = self.request.recv(size - len(data))
            if not part:
                raise ConnectionError('closed by the client')
            data += part
        return data

    def read_message(self):
        data = b''
        while True:
            kind, status, length = struct.unpack('>BBH4x', self.receive(8))
            data += self.receive(length - 8)
            if status & 0x01:  # end of message; the reset flags need nothing here
                return kind, data

    def send(self, data):
        size = self.packet_size - 8
        for number, start in enumerate(range(0, len(data), size)):
            part = data[start:start + size]
            last = start + size >= len(data)
            self.request.sendall(struct.pack('>BBHHBB', 0x04, last, len(part) + 8, 0, (number + 1) % 256, 0) + part)

    def handle(self):
        self.packet_size = 4096
        try:
            while True:
                kind, data = self.read_message()
                try:
                    reply = {0x12: self.prelogin, 0x10: self.login, 0x01: self.batch, 0x03: self.rpc}[kind](data)
                except (sqlite3.Error, ValueError, KeyError) as exc:
                    reply = error(str(exc))
                self.send(reply)
        except ConnectionError:
            pass

    def prelogin(self, data):
        options = [(0x00, bytes([15, 0, 0x07, 0xD0, 0, 0])), (0x01, b'\x02'), (0x02, b'\x00'), (0x04, b'\x00')]
        head, body = b'', b''
        for option, value in options:
            head += struct.pack('>BHH', option, len(options) * 5 + 1 + len(body), len(value))
            body += value
        return head + b'\xff' + body

    def login(self, data):
        self.packet_size = struct.unpack_from('<I', data, 8)[0]
        offset, length = struct.unpack_from('<HH', data, 68)
        database = data[offset:offset + 2 * length].decode('utf-16-le')
        self.db = sqlite3.connect(self.server.path, isolation_level=None)
        size = b_varchar(str(self.packet_size))
        ack = bytes([1, 0x74, 0, 0, 4]) + b_varchar('SQLite stand-in') + bytes([15, 0, 0, 0])
        return (envchange(1, b_varchar(database)) + envchange(7, bytes([5]) + COLLATION) +
                envchange(4, size, size) + token(0xAD, ack) + done(0))

    def batch(self, data):
        return self.execute(data[struct.unpack_from('<I', data)[0]:].decode('utf-16-le'), {})

    def rpc(self, data):
        position = struct.unpack_from('<I', data)[0]  # past ALL_HEADERS
        length, procedure = struct.unpack_from('<HH', data, position)
        if length != 0xFFFF or procedure != 10:
            raise ValueError('only sp_executesql is served')
        position += 6  # procedure id and option flags
        values = []
        while position < len(data):
            length = data[position]
            name = data[position + 1:position + 1 + 2 * length].decode('utf-16-le')
            position += 2 + 2 * length  # name and status flags
            kind, size = struct.unpack_from('<BH', data, position)
            if kind != NVARCHAR:
                raise ValueError('parameter %s: only nvarchar is served' % name)
            position += 8  # type, size, collation
            value = None
            if size == 0xFFFF:  # nvarchar(max): chunks after the total length
                total = struct.unpack_from('<Q', data, position)[0]
                position += 8
                if total != 0xFFFFFFFFFFFFFFFF:
                    value = b''
                    length = struct.unpack_from('<I', data, position)[0]
                    while length:
                        value += data[position + 4:position + 4 + length]
                        position += 4 + length
                        length = struct.unpack_from('<I', data, position)[0]
                    position += 4
            else:
                length = struct.unpack_from('<H', data, position)[0]
                position += 2
                if length != 0xFFFF:
                    value = data[position:position + length]
                    position += length
            values.append((name[1:], None if value is None else value.decode('utf-16-le')))
        # values[0] is the statement and values[1] the declarations, which SQLite does not need.
        return self.execute(values[0][1], dict(values[2:]))

    def execute(self, sql, parameters):
        cursor = self.db.execute(sql, parameters)
        if cursor.description is None:
            return done(0, cursor.rowcount)
        rows = cursor.fetchall()
        reply = struct.pack('<BH', 0x81, len(cursor.description))
        for column in cursor.description:
            reply += struct.pack('<IHBH', 0, 0x0001, NVARCHAR, 8000) + COLLATION + b_varchar(column[0])
        for row in rows:
            reply += b'\xd1'
            for value in row:
                text = None if value is None else str(value).encode('utf-16-le')
                reply += b'\xff\xff' if text is None else struct.pack('<H', len(text)) + text
        return reply + done(0, len(rows), 0xC1)


def main():
    path = sys.argv[1]
    if not os.path.exists(path):
        with sqlite3.connect(path) as db:
            for script in [SCHEMA] + sys.argv[2:]:
                with open(script, encoding='utf-8') as source:
                    db.executescript(source.read())
    server = socketserver.ThreadingTCPServer(('127.0.0.1', PORT), Connection, bind_and_activate=False)
    server.allow_reuse_address = server.daemon_threads = True
    server.server_bind()
    server.server_activate()
    server.path = path
    print('SQL Server stand-in on 127.0.0.1:%d, database %s' % (PORT, path), flush=True)
    server.serve_forever()


if __name__ == '__main__':
    main()
