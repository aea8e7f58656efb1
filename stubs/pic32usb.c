/*
 * Stand-in for the PIC32 USB cartridge reader and its DLL (PIC32USB.dll), which can't be had here.
 * It emulates the reader's bus and one Game Boy cartridge; see README.md.
 * This file: the six DLL functions, the bus gating, the file helpers and the plain mappers
 * (ROM only, MBC1, MBC2, MBC3, MBC5, MBC7, HuC1, HuC3, Pocket Camera).
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include "cart.h"

#define EXPORT __attribute__((visibility("default")))

/* ---------- file helpers ---------- */

int load_file(const char *path, uint8_t **buf, size_t *size)
{
    FILE *f = fopen(path, "rb");
    long n;
    if (!f) return -1;
    if (fseek(f, 0, SEEK_END) != 0 || (n = ftell(f)) < 0) { fclose(f); return -1; }
    rewind(f);
    *buf = malloc(n ? n : 1);
    if (fread(*buf, 1, n, f) != (size_t)n) { free(*buf); fclose(f); return -1; }
    fclose(f);
    *size = n;
    return 0;
}

int save_file(const char *path, const uint8_t *buf, size_t size)
{
    FILE *f = fopen(path, "wb");
    if (!f) return -1;
    fwrite(buf, 1, size, f);
    fclose(f);
    return 0;
}

static char *side_name(const char *path, const char *suffix)
{
    char *n = malloc(strlen(path) + strlen(suffix) + 1);
    strcpy(n, path);
    strcat(n, suffix);
    return n;
}

uint8_t *load_side(const char *path, const char *suffix, size_t size)
{
    uint8_t *buf = malloc(size ? size : 1), *file;
    size_t n;
    char *name = side_name(path, suffix);
    memset(buf, 0xFF, size);
    if (load_file(name, &file, &n) == 0) {
        memcpy(buf, file, n < size ? n : size);
        free(file);
    }
    free(name);
    return buf;
}

void save_side(const char *path, const char *suffix, const uint8_t *buf, size_t size)
{
    char *name = side_name(path, suffix);
    save_file(name, buf, size);
    free(name);
}

/* ---------- the reader: bus and DLL functions ---------- */

static const mapper_t *cart;
static int io_port = 0xFF;   /* bit 0: 1 the PC drives the data bus, 0 the cartridge drives it */
static int ctrl_port = 15;   /* active low: bit0 /RST, bit1 /CS, bit2 /RD, bit3 /WR */

static int is_ram(int addr) { return addr >= 0xA000 && addr < 0xC000; }
static int is_cart(int addr) { return addr < 0x8000 || is_ram(addr); }

static void set_ctrl(int value)
{
    ctrl_port = value;
    if (!(value & 1) && cart) cart->reset();
}

EXPORT unsigned char DLL_USB_INIT(int *handle, unsigned char *fw, unsigned char *port)
{
    const char *path = getenv("GB_CART");
    uint8_t *img;
    size_t size, n;
    (void)fw; (void)port;
    if (!path || !*path || load_file(path, &img, &size) != 0) return 1;
    n = strlen(path);
    if (n >= 4 && strcmp(path + n - 4, ".gbm") == 0) cart = gbm_init(path, img, size);
    else if (!(cart = mbc6_init(path, img, size)) && !(cart = mmm01_init(path, img, size)))
        cart = plain_init(path, img, size);
    if (!cart) { free(img); return 1; }
    io_port = 0xFF;
    ctrl_port = 15;
    *handle = 1;
    return 0;
}

EXPORT unsigned char DLL_USB_CLOSE(int handle)
{
    (void)handle;
    if (!cart) return 1;
    cart->save();
    cart = NULL;
    return 0;
}

EXPORT unsigned char DLL_USB_IO(int handle, int value)
{
    (void)handle;
    io_port = value;
    return 0;
}

EXPORT unsigned char DLL_USB_CTRL(int handle, int value)
{
    (void)handle;
    set_ctrl(value);
    return 0;
}

EXPORT unsigned char DLL_USB_WRITE(int handle, int addr, int data, int ctlOn, int ctlOff)
{
    (void)handle;
    addr &= 0xFFFF;
    set_ctrl(ctlOn);
    if (cart && is_cart(addr) && !(ctrl_port & 8) && (!is_ram(addr) || !(ctrl_port & 2)))
        cart->write((uint16_t)addr, (uint8_t)data);
    set_ctrl(ctlOff);
    return 0;
}

EXPORT unsigned char DLL_USB_READ(int handle, unsigned char *buf, int addr, int size)
{
    (void)handle;
    for (int i = 0; i < size; i++) {
        int a = (addr + i) & 0xFFFF;
        int ok = cart && is_cart(a) && !(io_port & 1) && !(ctrl_port & 4) && (!is_ram(a) || !(ctrl_port & 2));
        buf[i] = ok ? cart->read((uint16_t)a) : 0xFF;
    }
    return 0;
}

/* ---------- plain mappers ---------- */

enum { ROMONLY, MBC1, MBC2, MBC3, MBC5, MBC7, HUC1, HUC3, CAMERA };

static const char *p_path;
static uint8_t *rom, *ram;
static size_t rom_size, ram_size;
static int kind, multicart, dirty;
static int ram_en, rom_bank, ram_bank, mode, bank_hi, ram_en2;

/* MBC7 serial EEPROM (93Cxx-style, 16-bit words) */
static int ee_cs, ee_clk, ee_di, ee_do, ee_cmd, ee_count, ee_wen, ee_data, ee_addr, ee_state;

static uint8_t rom_byte(uint32_t bank, uint16_t off)
{
    size_t banks = rom_size / 0x4000;
    return rom[(bank % banks) * 0x4000 + off];
}

static uint8_t *ram_cell(uint32_t bank, uint16_t off)
{
    if (!ram_size) return NULL;
    return &ram[(bank * 0x2000 + off) % ram_size];
}

static void plain_reset(void)
{
    ram_en = ram_en2 = 0;
    rom_bank = 1;
    ram_bank = mode = bank_hi = 0;
    ee_cs = ee_clk = ee_di = 0; ee_do = 1; ee_state = 0;
}

/* EEPROM word i = ram[2i] (low byte) and ram[2i+1] (high byte) */
static int ee_words(void) { return (int)ram_size / 2; }
static void ee_put(int w, int v)
{
    w %= ee_words();
    ram[2 * w] = v & 0xFF;
    ram[2 * w + 1] = v >> 8;
    dirty = 1;
}
static int ee_get(int w) { w %= ee_words(); return ram[2 * w + 1] << 8 | ram[2 * w]; }

/* states: 0 waiting for the start bit, 1 taking opcode + address (10 bits), 2 sending read data,
 * 3 taking 16 write data bits, 4 done (ignores further clocks until CS falls) */
static void ee_clock(void)
{
    switch (ee_state) {
    case 0:
        if (ee_di) { ee_state = 1; ee_cmd = 0; ee_count = 0; }
        break;
    case 1:
        ee_cmd = ee_cmd << 1 | ee_di;
        if (++ee_count < 10) break;
        ee_addr = ee_cmd & 0xFF;
        switch (ee_cmd >> 8) {
        case 2: /* READ: a dummy 0, then 16 bits MSB first, then the next words */
            ee_do = 0; ee_data = ee_get(ee_addr); ee_count = 0; ee_state = 2; break;
        case 1: /* WRITE */
            ee_data = 0; ee_count = 0; ee_state = 3; break;
        case 0: /* EWEN (11xxxxxx) / EWDS (00xxxxxx) */
            if ((ee_addr >> 6) == 3) ee_wen = 1;
            else if ((ee_addr >> 6) == 0) ee_wen = 0;
            ee_state = 4; break;
        default:
            ee_state = 4;
        }
        break;
    case 2:
        if (ee_count == 16) { ee_addr++; ee_data = ee_get(ee_addr); ee_count = 0; }
        ee_do = ee_data >> (15 - ee_count) & 1;
        ee_count++;
        break;
    case 3:
        ee_data = ee_data << 1 | ee_di;
        if (++ee_count < 16) break;
        if (ee_wen) ee_put(ee_addr, ee_data);
        ee_state = 4;
        break;
    }
}

static void ee_write(uint8_t v)
{
    int cs = v >> 7 & 1, clk = v >> 6 & 1;
    ee_di = v >> 1 & 1;
    if (!cs) { ee_state = 0; ee_do = 1; }
    else if (clk && !ee_clk && ee_cs) ee_clock();
    ee_cs = cs;
    ee_clk = clk;
}

static uint8_t mbc7_read(uint16_t addr)
{
    if (addr >= 0xB000 || !ram_en || !ram_en2) return 0xFF;
    if ((addr >> 4 & 0xF) == 8) return ee_cs << 7 | ee_clk << 6 | ee_di << 1 | ee_do;
    return 0xFF;
}

static void mbc7_write(uint16_t addr, uint8_t v)
{
    if (addr >= 0xB000 || !ram_en || !ram_en2) return;
    if ((addr >> 4 & 0xF) == 8) ee_write(v);
}

static uint8_t plain_read(uint16_t addr)
{
    uint8_t *c;
    if (addr < 0x4000) {
        if (kind == MBC1 && mode) return rom_byte(multicart ? bank_hi << 4 : bank_hi << 5, addr);
        return rom_byte(0, addr);
    }
    if (addr < 0x8000) {
        uint32_t b = rom_bank;
        switch (kind) {
        case ROMONLY: b = 1; break;
        case MBC1: b = multicart ? (bank_hi << 4 | (rom_bank & 0xF)) : (bank_hi << 5 | rom_bank); break;
        }
        return rom_byte(b, addr - 0x4000);
    }
    switch (kind) {
    case ROMONLY:
        c = ram_cell(0, addr - 0xA000); break;
    case MBC1:
        c = ram_en ? ram_cell(mode ? bank_hi : 0, addr - 0xA000) : NULL; break;
    case MBC2:
        return ram_en ? (ram[addr & 0x1FF] | 0xF0) : 0xFF;
    case MBC3:
        c = ram_en && ram_bank < 8 ? ram_cell(ram_bank, addr - 0xA000) : NULL; break;
    case MBC7:
        return mbc7_read(addr);
    case HUC1:
        if (ram_en == 0x0E) return 0xC0;   /* IR receiver: no light */
        c = ram_cell(ram_bank, addr - 0xA000); break;
    case HUC3:
        c = ram_en == 0x0A || ram_en == 0x00 ? ram_cell(ram_bank, addr - 0xA000) : NULL; break;
    case CAMERA:
        if (ram_bank & 0x10) return 0x00;  /* camera registers: not busy */
        c = ram_cell(ram_bank, addr - 0xA000); break;
    default: /* MBC5 */
        c = ram_en ? ram_cell(ram_bank, addr - 0xA000) : NULL; break;
    }
    return c ? *c : 0xFF;
}

static void ram_store(uint8_t *c, uint8_t v)
{
    if (c) { *c = v; dirty = 1; }
}

static void plain_write(uint16_t addr, uint8_t v)
{
    if (addr >= 0xA000) {
        switch (kind) {
        case ROMONLY: ram_store(ram_cell(0, addr - 0xA000), v); break;
        case MBC1: if (ram_en) ram_store(ram_cell(mode ? bank_hi : 0, addr - 0xA000), v); break;
        case MBC2: if (ram_en) { ram[addr & 0x1FF] = v & 0x0F; dirty = 1; } break;
        case MBC3: if (ram_en && ram_bank < 8) ram_store(ram_cell(ram_bank, addr - 0xA000), v); break;
        case MBC5: if (ram_en) ram_store(ram_cell(ram_bank, addr - 0xA000), v); break;
        case MBC7: mbc7_write(addr, v); break;
        case HUC1: if (ram_en != 0x0E) ram_store(ram_cell(ram_bank, addr - 0xA000), v); break;
        case HUC3: if (ram_en == 0x0A) ram_store(ram_cell(ram_bank, addr - 0xA000), v); break;
        case CAMERA: if (ram_en && !(ram_bank & 0x10)) ram_store(ram_cell(ram_bank, addr - 0xA000), v); break;
        }
        return;
    }
    switch (kind) {
    case MBC1:
        switch (addr >> 13) {
        case 0: ram_en = (v & 0x0F) == 0x0A; break;
        case 1: rom_bank = v & 0x1F; if (!rom_bank) rom_bank = 1; break;
        case 2: bank_hi = v & 3; break;
        case 3: mode = v & 1; break;
        }
        break;
    case MBC2:
        if (addr >= 0x4000) break;
        if (addr & 0x100) { rom_bank = v & 0x0F; if (!rom_bank) rom_bank = 1; }
        else ram_en = (v & 0x0F) == 0x0A;
        break;
    case MBC3:
        switch (addr >> 13) {
        case 0: ram_en = (v & 0x0F) == 0x0A; break;
        case 1: rom_bank = v & 0x7F; if (!rom_bank) rom_bank = 1; break;
        case 2: ram_bank = v; break;
        }
        break;
    case MBC5:
        if (addr < 0x2000) ram_en = v == 0x0A;
        else if (addr < 0x3000) rom_bank = (rom_bank & 0x100) | v;
        else if (addr < 0x4000) rom_bank = (rom_bank & 0xFF) | (v & 1) << 8;
        else if (addr < 0x6000) ram_bank = v & 0x0F;
        break;
    case MBC7:
        if (addr < 0x2000) ram_en = v == 0x0A;
        else if (addr < 0x4000) rom_bank = v & 0x7F;
        else if (addr < 0x6000) ram_en2 = v == 0x40;
        break;
    case HUC1:
        if (addr < 0x2000) ram_en = v & 0x0F;
        else if (addr < 0x4000) { rom_bank = v & 0x3F; if (!rom_bank) rom_bank = 1; }
        else if (addr < 0x6000) ram_bank = v & 3;
        break;
    case HUC3:
        if (addr < 0x2000) ram_en = v & 0x0F;
        else if (addr < 0x4000) rom_bank = v & 0x7F;
        else if (addr < 0x6000) ram_bank = v & 3;
        break;
    case CAMERA:
        if (addr < 0x2000) ram_en = (v & 0x0F) == 0x0A;
        else if (addr < 0x4000) rom_bank = v & 0x3F;
        else if (addr < 0x6000) ram_bank = v & 0x1F;
        break;
    }
}

static void plain_save(void)
{
    if (ram_size && dirty) save_side(p_path, ".sav", ram, ram_size);
    dirty = 0;
}

static const mapper_t plain_mapper = { plain_read, plain_write, plain_reset, plain_save };

const mapper_t *plain_init(const char *path, uint8_t *img, size_t size)
{
    static const size_t ram_sizes[] = { 0, 0x800, 0x2000, 0x8000, 0x20000, 0x10000 };
    uint8_t type = size > 0x147 ? img[0x147] : 0, rs = size > 0x149 ? img[0x149] : 0;
    size_t n = 0x8000;
    while (n < size) n <<= 1;
    free(rom); free(ram); free((char *)p_path);
    rom = realloc(img, n);
    memset(rom + size, 0xFF, n - size);
    rom_size = n;
    p_path = strdup(path);
    ram_size = rs < 6 ? ram_sizes[rs] : 0;
    multicart = 0;
    switch (type) {
    case 0x01: case 0x02: case 0x03:
        kind = MBC1;
        multicart = size == 0x100000 && memcmp(rom + 0x104, rom + 0x40104, 0x30) == 0;
        break;
    case 0x05: case 0x06: kind = MBC2; ram_size = 512; break;
    case 0x0F: case 0x10: case 0x11: case 0x12: case 0x13: kind = MBC3; break;
    case 0x19: case 0x1A: case 0x1B: case 0x1C: case 0x1D: case 0x1E: kind = MBC5; break;
    case 0x22: kind = MBC7; ram_size = size == 0x100000 ? 256 : 512; break;
    case 0xFF: kind = HUC1; break;
    case 0xFE: kind = HUC3; break;
    case 0xFC: kind = CAMERA; ram_size = 0x20000; break;
    default: kind = ROMONLY; if (type != 0x08 && type != 0x09) ram_size = 0; break;
    }
    ram = load_side(path, ".sav", ram_size);
    dirty = 0;
    ee_wen = 0;
    plain_reset();
    return &plain_mapper;
}
