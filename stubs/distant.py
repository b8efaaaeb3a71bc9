# Stand-in for a distant host to ping, for TestI's delay measurement: run by stubs/servers.sh in the
# network namespace testi (192.168.254.2), where the kernel's own echo replies are turned off, it
# answers each ICMP echo request 200 ms late, as a host far away on the Internet would.
import socket
import struct
import time


def checksum(data):
    if len(data) % 2:
        data += b'\0'
    total = sum(struct.unpack('!%dH' % (len(data) // 2), data))
    total = (total >> 16) + (total & 0xffff)
    total += total >> 16
    return ~total & 0xffff


sock = socket.socket(socket.AF_INET, socket.SOCK_RAW, socket.IPPROTO_ICMP)
while True:
    packet, (host, _) = sock.recvfrom(65535)
    icmp = packet[(packet[0] & 0x0f) * 4:]
    if icmp[0] != 8:  # echo requests only
        continue
    time.sleep(0.2)
    reply = b'\0\0\0\0' + icmp[4:]
    sock.sendto(reply[:2] + struct.pack('!H', checksum(reply)) + reply[4:], (host, 0))
